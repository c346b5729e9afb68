Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Functionality.ScrollingTabs
''' <summary>
''' Settings change only through these two handlers; Page_Load does nothing.
''' </summary>
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected WithEvents ButtonsPosition As System.Web.UI.WebControls.DropDownList
	Protected WithEvents PerTabScrollingCheckBox As System.Web.UI.WebControls.CheckBox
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

	End Sub

	Private Sub ButtonsPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonsPosition.SelectedIndexChanged
		' The list's item order must match the ScrollButtonsPosition values, since the selected
		' index is cast straight to the enum.
		RadTabStrip1.ScrollButtonsPosition = CType(ButtonsPosition.SelectedIndex, Telerik.WebControls.ScrollButtonsPosition)
	End Sub

	Private Sub PerTabScrollingCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerTabScrollingCheckBox.CheckedChanged
		' Per-tab scrolling follows the checkbox state each time it changes.
		RadTabStrip1.PerTabScrolling = PerTabScrollingCheckBox.Checked
	End Sub
End Class
End Namespace
