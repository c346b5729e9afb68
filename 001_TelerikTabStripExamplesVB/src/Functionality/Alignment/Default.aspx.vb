' Lets the user change the tab strip's alignment and orientation through two radio button lists.
' Each handler reads the selected item's visible text and maps it to a setting. The orientation
' handler also switches the skin, pairing vertical with "VerticalSimple" and horizontal with
' "Outlook".
Imports System
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Functionality.Alignment
	Partial Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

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

		Private Sub Radiobuttonlist2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radiobuttonlist2.SelectedIndexChanged
			Dim selectedItemText As String
			selectedItemText = Radiobuttonlist2.Items(Radiobuttonlist2.SelectedIndex).Text
			' The match is on exact, case-sensitive item Text rather than Value. Text outside the
			' four cases leaves Align as it was.
			Select Case selectedItemText
				Case "Left"
					RadTabStrip1.Align = Telerik.WebControls.TabStripAlign.Left
				Case "Right"
					RadTabStrip1.Align = Telerik.WebControls.TabStripAlign.Right
				Case "Center"
					RadTabStrip1.Align = Telerik.WebControls.TabStripAlign.Center
				Case "Justify"
					RadTabStrip1.Align = Telerik.WebControls.TabStripAlign.Justify
			End Select
		End Sub

		Private Sub Radiobuttonlist1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radiobuttonlist1.SelectedIndexChanged
			Dim selectedItemText As String
			selectedItemText = Radiobuttonlist1.Items(Radiobuttonlist1.SelectedIndex).Text
			' The same kind of text match applies here, and any other text leaves both orientation
			' and skin unchanged.
			If selectedItemText = "Vertical" Then
				RadTabStrip1.Orientation = Telerik.WebControls.RadTabStripOrientation.VerticalLeftToRight
				' The skin changes together with the orientation, so the vertical layout gets a
				' vertical skin.
				RadTabStrip1.Skin = "VerticalSimple"
			ElseIf selectedItemText = "Horizontal" Then
				RadTabStrip1.Orientation = Telerik.WebControls.RadTabStripOrientation.HorizontalTopToBottom
				' Going back to horizontal resets the skin to "Outlook" rather than restoring any
				' earlier skin.
				RadTabStrip1.Skin = "Outlook"
			End If
		End Sub

	End Class

End Namespace
