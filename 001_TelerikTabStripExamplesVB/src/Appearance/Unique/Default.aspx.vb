Imports System
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Appearance.Unique
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	End Sub

#Region "Web Form Designer generated code"
	Protected Overrides Sub OnInit(ByVal e As EventArgs)
		'
		' CodeGen: This call is required by the ASP.NET Web Form Designer.
		'
		InitializeComponent()
		' InitializeComponent runs first, so anything it wires is in place before the base class
		' raises Init.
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
