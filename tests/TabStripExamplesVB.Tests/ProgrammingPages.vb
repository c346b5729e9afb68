Imports TabStripExamples.Tests
Imports Xunit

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

		Dim selected = Site.Field(html, "RadTabStrip1").Split(","c)
		selected(0) = "2"
		html = _site.PostBack(page, html, "RadTabStrip1", String.Join(",", selected))
		Assert.Equal({"Tab 1|Tab 2|*Tab 3|Tab 4", "Tab 3.0|Tab 3.1|Tab 3.2|Tab 3.3"}, Site.ShownRows(html, "RadTabStrip1"))
	End Sub
End Class
