Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Functionality.Validation
''' <summary>
''' Control declarations only; each protected field must keep the same name as its control ID so
''' ASP.NET binds it.
''' </summary>
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected TextBox1 As System.Web.UI.WebControls.TextBox
	Protected Requiredfieldvalidator2 As System.Web.UI.WebControls.RequiredFieldValidator
	Protected Textbox2 As System.Web.UI.WebControls.TextBox
	Protected Requiredfieldvalidator1 As System.Web.UI.WebControls.RequiredFieldValidator
	Protected RegularExpressionValidator1 As System.Web.UI.WebControls.RegularExpressionValidator
	Protected RadTabStrip1 As RadTabStrip

#Region "Web Form Designer Generated Code"

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	''' <summary>
	''' InitializeComponent runs before the base Init so any designer wiring is in place first.
	''' </summary>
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
