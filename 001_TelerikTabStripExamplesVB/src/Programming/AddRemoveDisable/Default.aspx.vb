' Builds three tab strips with four root tabs each on the first request, then lets buttons change
' them on postback: Button1 adds a child under the selected tab of the first strip, Button2
' removes the selected tab from the second, and Button3 disables the selected tab in the third.
' Button4 and Button5 rebuild the second and third strips from scratch through the same
' FillTabStrip. Each button works on whatever tabs the strip carries over from earlier requests.
Imports Telerik.QuickStart
Imports Telerik.WebControls

Namespace Programming.AddRemoveDisable
Public Class DefaultVB
	Inherits Telerik.QuickStart.XhtmlPage
	Protected WithEvents Button4 As System.Web.UI.WebControls.Button
	Protected WithEvents Button1 As System.Web.UI.WebControls.Button
	Protected WithEvents Button2 As System.Web.UI.WebControls.Button
	Protected WithEvents Button3 As System.Web.UI.WebControls.Button
	Protected WithEvents Button5 As System.Web.UI.WebControls.Button

	Protected RadTabStrip2 As RadTabStrip
	Protected RadTabStrip3 As RadTabStrip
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
		' Filling only on the first request keeps each button click from appending another four
		' root tabs to every strip.
		If (Not Page.IsPostBack) Then
			FillTabStrip(RadTabStrip1)
			FillTabStrip(RadTabStrip2)
			FillTabStrip(RadTabStrip3)
		End If
	End Sub
	Private Sub FillTabStrip(ByVal tabStrip As RadTabStrip)
		' 0 To 3 is inclusive, so four tabs are added, texted "Root Level Tab 0" to "Root Level
		' Tab 3".
		For iter As Integer = 0 To 3
			Dim rootTab = New Tab
			rootTab.Text = String.Format("Root Level Tab {0}", iter)
			tabStrip.Tabs.Add(rootTab)
		Next

		' Selecting the first root tab gives InnerMostSelectedTab a tab to return straight after
		' filling.
		tabStrip.SelectedIndex = 0
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Dim selectedTab = RadTabStrip1.InnerMostSelectedTab
		If Not selectedTab Is Nothing Then
			Dim addedTab = New Tab
			addedTab.Width = System.Web.UI.WebControls.Unit.Pixel(60)

			selectedTab.Tabs.Add(addedTab)
			' Text is set after adding, so Count already includes the new tab: the first child
			' becomes "Child Tab 1", the second "Child Tab 2".
			addedTab.Text = String.Format("Child Tab {0}", selectedTab.Tabs.Count)
		End If
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		Dim selectedTab = RadTabStrip2.InnerMostSelectedTab
		If Not selectedTab Is Nothing Then
			' Removal and reselection act on the owner of the row holding the selected tab, not on
			' the strip's top-level Tabs.
			Dim tabRowOwner = selectedTab.Owner

			tabRowOwner.Tabs.Remove(selectedTab)
			' When the row still has tabs, its first tab is selected; an emptied row is left with
			' no selection.
			If (tabRowOwner.Tabs.Count > 0) Then
				tabRowOwner.SelectedIndex = 0
			End If
		End If
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		Dim selectedTab = RadTabStrip3.InnerMostSelectedTab
		If Not selectedTab Is Nothing Then
			selectedTab.Enabled = False
		End If
	End Sub

	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		' Clearing first keeps FillTabStrip from appending four more tabs after the existing ones.
		RadTabStrip2.Tabs.Clear()
		FillTabStrip(RadTabStrip2)
	End Sub

	Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
		RadTabStrip3.Tabs.Clear()
		FillTabStrip(RadTabStrip3)
	End Sub
End Class
End Namespace
