Imports TabStripExamples.Tests
Imports Xunit

''' <summary>
''' xUnit creates one Site for all classes marked Collection("Site"), runs those classes one after
''' another and passes the same instance to each constructor.
''' </summary>
<CollectionDefinition("Site")>
Public Class SiteCollection
	Implements ICollectionFixture(Of Site)
End Class

<Collection("Site")>
Public Class ProgrammingPages
	Private ReadOnly _site As Site

	Public Sub New(ByVal site As Site)
		_site = site
	End Sub

	<Fact>
	Public Sub ServerSideApiBuildsFourTabsWithChildrenAndKeepsTheBrowsersSelection()
		Const page = "/vb/Programming/ServerSideAPI/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal({"*Tab 1|Tab 2|Tab 3|Tab 4", "Tab 1.0|Tab 1.1|Tab 1.2|Tab 1.3"}, Site.ShownRows(html, "RadTabStrip1"))

		' The posted field is read back from the page and only its first entry, the root
		' selection, is replaced, so "2" selects Tab 3, and its children Tab 3.0 to 3.3 replace
		' those of Tab 1.
		Dim selected = Site.Field(html, "RadTabStrip1").Split(","c)
		selected(0) = "2"
		html = _site.PostBack(page, html, "RadTabStrip1", String.Join(",", selected))
		Assert.Equal({"Tab 1|Tab 2|*Tab 3|Tab 4", "Tab 3.0|Tab 3.1|Tab 3.2|Tab 3.3"}, Site.ShownRows(html, "RadTabStrip1"))
	End Sub

	<Fact>
	Public Sub XmlDefinitionBuildsTheNestedTabsOfTheFile()
		Const page = "/vb/Programming/XmlDefinition/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal({"*Products|Services|Contact", "Software|Hardware"}, Site.ShownRows(html, "RadTabStrip1"))
		' The second entry is the selection inside Products, so "0,0" selects Products and
		' Software and brings out Software's Desktop and Web row.
		html = _site.PostBack(page, html, "RadTabStrip1", "0,0,-1,-1,-1,-1,-1,-1,-1,-1")
		Assert.Equal({"*Products|Services|Contact", "*Software|Hardware", "Desktop|Web"}, Site.ShownRows(html, "RadTabStrip1"))
	End Sub

	<Fact>
	Public Sub AddRemoveDisableChangeTheInnermostSelectedTabsAndKeepTheChanges()
		Const page = "/vb/Programming/AddRemoveDisable/Default.aspx"
		Dim fresh = {"*Root Level Tab 0|Root Level Tab 1|Root Level Tab 2|Root Level Tab 3"}
		' Button1 runs twice on Tab 2; the second time entry 3 is set to 0 to select the child
		' just added, so a grandchild is added below it.
		Dim html = _site.PostBack(page, _site.Get(page), "RadTabStrip1", "2,-1,-1,-1,-1", "Button1", "")
		html = _site.PostBack(page, html, "RadTabStrip1", "2,-1,-1,0,-1,-1", "Button1", "")
		html = _site.PostBack(page, html, "RadTabStrip2", "2,-1,-1,-1,-1", "Button2", "")
		' RadTabStrip2 has lost Root Level Tab 2, and the selection has fallen back to Tab 0.
		Assert.Equal({"*Root Level Tab 0|Root Level Tab 1|Root Level Tab 3"}, Site.ShownRows(html, "RadTabStrip2"))
		html = _site.PostBack(page, html, "RadTabStrip3", "1,-1,-1,-1,-1", "Button3", "")
		' Three tabs remain and Button2 is pressed four times without posting a selection; the
		' strip must end up empty.
		For i = 1 To 4
			html = _site.PostBack(page, html, "Button2", "")
		Next
		Assert.Empty(Site.ShownRows(html, "RadTabStrip2"))
		Assert.Equal({"Root Level Tab 0|Root Level Tab 1|*Root Level Tab 2|Root Level Tab 3", "*Child Tab 1", "Child Tab 1"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Contains("style=""width:60px""><a href=""#"">Child Tab 1", html)
		' Button3 marked the selected Root Level Tab 1 with "!", and the tab stays selected.
		Assert.Equal({"Root Level Tab 0|*!Root Level Tab 1|Root Level Tab 2|Root Level Tab 3"}, Site.ShownRows(html, "RadTabStrip3"))

		' Button4 followed by Button5 must return strips 2 and 3 to the tabs of a freshly loaded
		' page.
		html = _site.PostBack(page, _site.PostBack(page, html, "Button4", ""), "Button5", "")
		Assert.Equal(fresh, Site.ShownRows(html, "RadTabStrip2"))
		Assert.Equal(fresh, Site.ShownRows(html, "RadTabStrip3"))
	End Sub

	<Fact>
	Public Sub ServerEventsShowsTheClickedTabsText()
		Const page = "/vb/Programming/ServerEvents/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Contains("autoPostBack:true", html)
		' Each postback names the strip as the event target together with a new selection, and the
		' label must show the text of the tab that was clicked.
		html = _site.PostBack(page, html, "RadTabStrip1", "1,-1,-1,-1", "__EVENTTARGET", "RadTabStrip1", "__EVENTARGUMENT", "2")
		Assert.Contains("<span id=""Label1"">Products</span>", html)
		html = _site.PostBack(page, html, "RadTabStrip1", "2,-1,-1,-1", "__EVENTTARGET", "RadTabStrip1", "__EVENTARGUMENT", "3")
		Assert.Contains("<span id=""Label1"">Support</span>", html)
	End Sub
End Class
