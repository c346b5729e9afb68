' Works like the horizontal skin picker but keeps only the skin folders whose names start with
' "vertical", in any case. It binds them to the radio list on the first request, applies the
' chosen skin on change, and decorates each item with a thumbnail before rendering.
Imports System.Web.UI.WebControls

Namespace Appearance.Vertical
	Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage

#Region " Web Form Designer Generated Code "

		'This call is required by the Web Form Designer.
		Private Sub InitializeComponent()

		End Sub

		Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub

#End Region

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

			If Not Page.IsPostBack Then
				Dim fileDir As String = Server.MapPath(RadTabStrip1.SkinsPath)
				Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(fileDir)

				Dim filteredDirectoriesArray As ArrayList = New ArrayList
				For Each dir As System.IO.DirectoryInfo In di.GetDirectories
					' This is the opposite of the horizontal page's filter, and the DifferentTabs
					' folder gets no special handling here.
					If dir.Name.ToLower.StartsWith("vertical") Then
						filteredDirectoriesArray.Add(dir)
					End If
				Next

				RadioButtonList1.DataSource = filteredDirectoriesArray
				RadioButtonList1.DataBind()

				' The current Skin has to be one of the vertical folders, or FindByValue returns
				' Nothing.
				Dim item As ListItem = RadioButtonList1.Items.FindByValue(RadTabStrip1.Skin)
				item.Selected = True
			End If
		End Sub

		Private Sub RadioButtonList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonList1.SelectedIndexChanged
			RadTabStrip1.Skin = RadioButtonList1.Items(RadioButtonList1.SelectedIndex).Value
		End Sub

		Private Sub DefaultVB_PreRender(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
			Dim item As ListItem
			For Each item In RadioButtonList1.Items
				' Only Text changes here, and Value keeps the folder name that the change handler
				' applies as the skin.
				item.Text = String.Format("<img src='thumbnails/{0}.gif' alt='' onclick='this.parentNode.click();'/> {0}", item.Value)
			Next
		End Sub
	End Class
End Namespace
