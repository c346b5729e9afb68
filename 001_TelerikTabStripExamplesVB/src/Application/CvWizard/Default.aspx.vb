' Runs a step-by-step form in which each step's Next button moves the tab strip and the multipage
' forward together by one and enables the tab just reached. The two controls are always moved as a
' pair, so their indexes stay aligned.
Imports System
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Application.CvWizard

	Public Partial Class DefaultVB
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

		Private Sub buttonNextPers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonNextPers.Click
			' Only the personal step checks validation. If any validator on the page failed,
			' neither control moves.
			If Not Page.IsValid Then Return
			RadTabStrip1.SelectedIndex += 1
			' SelectedTab already refers to the new tab here, so going from index 0 to 1 enables
			' tab 1.
			RadTabStrip1.SelectedTab.Enabled = True
			' Moving the multipage by the same step keeps the visible view matched to the selected
			' tab.
			RadMultiPage1.SelectedIndex += 1
		End Sub


#Region "Event handlers"


		''' <summary>
		''' This step advances the same way as the personal one but without checking validation.
		''' </summary>
		Private Sub buttonNextEdu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonNextEdu.Click
			RadTabStrip1.SelectedIndex += 1
			RadTabStrip1.SelectedTab.Enabled = True
			RadMultiPage1.SelectedIndex += 1
		End Sub

		Private Sub buttonNextProf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonNextProf.Click
			RadTabStrip1.SelectedIndex += 1
			RadTabStrip1.SelectedTab.Enabled = True
			RadMultiPage1.SelectedIndex += 1
		End Sub

		Private Sub buttonSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonSubmit.Click
		End Sub
#End Region
	End Class
End Namespace
