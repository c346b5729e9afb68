Imports TabStripExamples.Tests
Imports Xunit
Imports Pages = TabStripExamples.Tests.AppearancePages

<Collection("Site")>
Public Class AppearancePages
	''' <summary>
	''' The Site fixture is shared by every class in the "Site" collection, so each test begins with
	''' its own Get rather than relying on state left by another test.
	''' </summary>
	Private ReadOnly _site As Site

	Public Sub New(ByVal site As Site)
		_site = site
	End Sub

	<Fact>
	Public Sub HorizontalListsTheHorizontalSkinsAndKeepsTheChosenOne()
		Const page = "/vb/Appearance/Horizontal/Default.aspx"
		Dim html = _site.Get(page)
		' In the Skins string the starred name is the current choice; a fresh horizontal page
		' starts on Default and lists no vertical skins.
		Assert.Equal("*Default Outlook", Pages.Skins(_site, page, html))

		' The inner PostBack picks Outlook and the outer one posts it again from the resulting
		' page, so the assertion checks that the choice survives a second round trip, not just the
		' first.
		html = _site.PostBack(page, _site.PostBack(page, html, "RadioButtonList1", "Outlook"), "RadioButtonList1", "Outlook")
		Assert.Equal("Default *Outlook", Pages.Skins(_site, page, html))
		' The expected Look string holds the skin name, its RadTabStrip_ class and the orientation
		' and alignment classes, so picking a skin must leave horizontal, left-aligned layout
		' untouched.
		Assert.Equal("Outlook RadTabStrip_Outlook rtsHorizontalTopToBottom rtsAlignLeft", Pages.Look(_site, html))
	End Sub

	<Fact>
	Public Sub VerticalListsTheVerticalSkins()
		Const page = "/vb/Appearance/Vertical/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal("VerticalOutlook *VerticalSimple", Pages.Skins(_site, page, html))

		html = _site.PostBack(page, html, "RadioButtonList1", "VerticalOutlook")
		Assert.Equal("VerticalOutlook RadTabStrip_VerticalOutlook rtsVerticalLeftToRight rtsAlignLeft", Pages.Look(_site, html))
	End Sub

	<Fact>
	Public Sub UniqueShowsTheDifferentTabsSkin()
		Dim html = _site.Get("/vb/Appearance/Unique/Default.aspx")
		Assert.Equal("DifferentTabs RadTabStrip_DifferentTabs rtsHorizontalTopToBottom rtsAlignLeft", Pages.Look(_site, html))
		Assert.Equal({"*Home|Products|Services|Contact"}, Site.ShownRows(html, "RadTabStrip1"))
	End Sub

	<Fact>
	Public Sub AlignmentKeepsOrientationAndAlignThroughEachOthersPostBacks()
		Const page = "/vb/Functionality/Alignment/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal("Horizontal Left", Pages.Checked(html))

		' The first postback keeps Horizontal and changes only the alignment to Center; the next
		' changes only the orientation, and the assert shows Center carried over while the skin
		' follows the orientation.
		html = _site.PostBack(page, html, "Radiobuttonlist1", "Horizontal", "Radiobuttonlist2", "Center")
		html = _site.PostBack(page, html, "Radiobuttonlist1", "Vertical", "Radiobuttonlist2", "Center")
		Assert.Equal("VerticalSimple RadTabStrip_VerticalSimple rtsVerticalLeftToRight rtsAlignCenter", Pages.Look(_site, html))
		html = _site.PostBack(page, html, "Radiobuttonlist1", "Horizontal", "Radiobuttonlist2", "Right")
		Assert.Equal("Outlook RadTabStrip_Outlook rtsHorizontalTopToBottom rtsAlignRight", Pages.Look(_site, html))
	End Sub

	<Fact>
	Public Sub ScrollingTabsPlacesTheButtonsByPositionAndKeepsPerTabScrolling()
		Const page = "/vb/Functionality/ScrollingTabs/Default.aspx"
		Dim html = _site.Get(page)
		' "false" is the unchecked per-tab scrolling box; posting Middle moves Previous ahead of
		' View and turns per-tab scrolling on.
		Assert.Equal("View|Previous|Next false", Pages.Scrolling(html))

		html = _site.PostBack(page, html, "ButtonsPosition", "Middle", "PerTabScrollingCheckBox", "on")
		Assert.Equal("Previous|View|Next true", Pages.Scrolling(html))
	End Sub
End Class
