' Turns the tab strip's client-side events on and off from five check boxes. When a box's checked
' state changes on postback, its handler sets the matching OnClient property of RadTabStrip1 to a
' function name or to an empty string. Page_Load does nothing, so these handlers are the only code
' here that sets the properties. The strings name functions run in the browser, not server
' methods.
Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Programming.ClientEvents
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected WithEvents MouseOut As System.Web.UI.WebControls.CheckBox
	Protected WithEvents TabUnSelected As System.Web.UI.WebControls.CheckBox
	Protected WithEvents MouseOver As System.Web.UI.WebControls.CheckBox
	Protected WithEvents TabSelecting As System.Web.UI.WebControls.CheckBox
	Protected WithEvents TabSelected As System.Web.UI.WebControls.CheckBox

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

	Private Sub MouseOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouseOut.CheckedChanged
		If (MouseOut.Checked) Then
			' The strip is given only the name "OnMouseOut"; a function of that name must exist in
			' the page's script.
			RadTabStrip1.OnClientMouseOut = "OnMouseOut"
		Else
			' An empty string detaches the mouse-out handler.
			RadTabStrip1.OnClientMouseOut = ""
		End If
	End Sub

	Private Sub MouseOver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouseOver.CheckedChanged
		If (MouseOver.Checked) Then
			RadTabStrip1.OnClientMouseOver = "OnMouseOver"
		Else
			RadTabStrip1.OnClientMouseOver = ""
		End If
	End Sub

	Private Sub TabSelecting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSelecting.CheckedChanged
		If (TabSelecting.Checked) Then
			RadTabStrip1.OnClientTabSelecting = "OnSelecting"
		Else
			RadTabStrip1.OnClientTabSelecting = ""
		End If
	End Sub

	Private Sub TabSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSelected.CheckedChanged
		If (TabSelected.Checked) Then
			RadTabStrip1.OnClientTabSelected = "OnSelected"
		Else
			RadTabStrip1.OnClientTabSelected = ""
		End If
	End Sub

	Private Sub TabUnSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabUnSelected.CheckedChanged
		If (TabUnSelected.Checked) Then
			' Same pattern as the other boxes: checked attaches "OnUnSelected", cleared detaches
			' it.
			RadTabStrip1.OnClientTabUnSelected = "OnUnSelected"
		Else
			RadTabStrip1.OnClientTabUnSelected = ""
		End If
	End Sub
End Class
End Namespace
