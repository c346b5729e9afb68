Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Programming.ServerSideAPI
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected RadTabStrip1 As RadTabStrip
#Region "Web Form Designer Generated Code"

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	Protected Overrides Sub OnInit(ByVal e As EventArgs)
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
		MyBase.OnInit(e)
	End Sub

#End Region

	Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If (Not Page.IsPostBack) Then
			' Builds root tabs "Tab 1" to "Tab 4", each with children "Tab 1.0" to "Tab 1.3".
			For iter As Integer = 0 To 3
				Dim root = CreateRootTab(iter + 1)
				CreateChildren(root)
			Next

			RadTabStrip1.SelectedIndex = 0
		End If
	End Sub

	''' <summary>
	''' The index is shown as given (1-based here), and the tab is already in the strip when
	''' returned.
	''' </summary>
	Private Function CreateRootTab(ByVal index As Int32) As Tab
		Dim root = New Tab
		root.Text = String.Format("Tab {0}", index)
		RadTabStrip1.Tabs.Add(root)
		Return root
	End Function
	Private Sub CreateChildren(ByVal parent As Tab)
		For iter As Integer = 0 To 3
			Dim item = New Tab
			' Child text is built from the parent's text, so the parent must be named first.
			item.Text = String.Format("{0}.{1}", parent.Text, iter)
			parent.Tabs.Add(item)
		Next
	End Sub
End Class
End Namespace
