Imports System
Imports System.Data.OleDb
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.WebControls
Imports Telerik.QuickStart

Namespace Application.Navigation
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			Dim selectedTab As Tab

			' Matches the tab whose URL equals the request path plus query. When no tab matches,
			' nothing is selected.
			selectedTab = RadTabStrip1.FindTabByUrl(Request.Url.PathAndQuery)
			If Not (selectedTab Is Nothing) Then
				selectedTab.SelectParents()
			End If

			Dim pageName As String
			' A missing "page" key falls back to "home". A present but empty value is shown as
			' empty.
			If Request.QueryString("page") Is Nothing Then
				pageName = "home"
			Else
				pageName = Request.QueryString("page")
			End If
			' The value comes straight from the query string, so it is HTML-encoded before it goes
			' into the label.
			PageContent.Text = String.Format("This is the {0} page", Server.HtmlEncode(pageName))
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

	End Class
End Namespace
