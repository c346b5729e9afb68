Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Programming.ServerEvents
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	''' <summary>
	''' WithEvents is required for the Handles clause on the click handler below.
	''' </summary>
	Protected WithEvents RadTabStrip1 As RadTabStrip
	Protected Label1 As System.Web.UI.WebControls.Label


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

	End Sub

	''' <summary>
	''' Runs on the server for TabClick; e.Tab is the tab that was clicked.
	''' </summary>
	Private Sub RadTabStrip1_Click(ByVal sender As Object, ByVal e As Telerik.WebControls.TabStripEventArgs) Handles RadTabStrip1.TabClick
		Label1.Text = e.Tab.Text
	End Sub
End Class
End Namespace
