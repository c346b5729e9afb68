Imports System
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.WebControls

Namespace Application.AddDynamicUserControls
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			' Tabs are added only on first load. On postback, the page views are restored and
			' their user controls reloaded in PageViewItemCreated.
			If Not Page.IsPostBack Then
				' Create tabs with their corresponding page views
				AddTab("Corporate")
				AddTab("Personal")

				' Select Corporate (first) tab
				RadTabStrip1.SelectedIndex = 0
				RadMultiPage1.SelectedIndex = 0
			End If
		End Sub

#Region "Web Form Designer generated code"
		Protected Overrides Sub OnInit(ByVal e As EventArgs)
			'
			' CodeGen: This call is required by the ASP.NET Web Form Designer.
			'
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub

		'<remarks>
		'Required method for Designer support - do not modify
		'the contents of this method with the code editor.
		'</remarks>
		Private Sub InitializeComponent()

		End Sub

#End Region

		Public Sub AddTab(ByVal name As String)
			RadTabStrip1.Tabs.Add(New Tab(name))

			Dim pageView As New PageView()

			' The ID uses the count before the add: the first view is "pv0" and the second is
			' "pv1".
			pageView.ID = "pv" + RadMultiPage1.PageViews.Count.ToString()

			RadMultiPage1.PageViews.Add(pageView)

			Dim loadedControl As Control
			' For example, "Corporate" loads "uc_Corporate.ascx".
			Dim controlName As String = "uc_" + name + ".ascx"

			loadedControl = LoadControl(controlName)
			loadedControl.ID = pageView.ID + "uc"
			pageView.Controls.Add(loadedControl)

			' After the add, Count - 1 is the index used in the ID, so the key equals pageView.ID.
			' PageViewItemCreated reads it back by viewIndex.
			Me.ViewState("pv" + (RadMultiPage1.PageViews.Count - 1).ToString) = controlName

		End Sub

		Private Sub RadMultiPage1_PageViewItemCreated(ByVal view As Telerik.WebControls.PageView, ByVal viewIndex As Integer) Handles RadMultiPage1.PageViewItemCreated
			Dim loadedControl As Control
			loadedControl = LoadControl(Me.ViewState("pv" + viewIndex.ToString))
			' Uses the same ID as on first load, so posted values map back to the same controls.
			loadedControl.ID = view.ID + "uc"
			view.Controls.Add(loadedControl)
		End Sub

	End Class
End Namespace
