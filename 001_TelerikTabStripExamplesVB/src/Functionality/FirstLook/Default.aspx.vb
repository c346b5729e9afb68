Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Functionality.FirstLook
''' <summary>
''' Declarations only; field names such as Pageview1 to Pageview6 must match the control IDs in the
''' page for ASP.NET to bind them.
''' </summary>
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected Page1 As PageView
	Protected RadMultiPage1 As RadMultiPage
	Protected Pageview1 As PageView
	Protected Pageview2 As PageView
	Protected Pageview3 As PageView
	Protected Pageview4 As PageView
	Protected Pageview5 As PageView
	Protected RadTabStrip1 As RadTabStrip
	Protected Pageview6 As PageView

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

End Class
End Namespace
