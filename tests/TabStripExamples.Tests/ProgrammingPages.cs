using Xunit;

namespace TabStripExamples.Tests
{
	[Collection("Site")]
	public class ProgrammingPages
	{
		private readonly Site _site;

		public ProgrammingPages(Site site)
		{
			_site = site;
		}

		[Fact]
		public void ServerSideApiBuildsFourTabsWithChildrenAndKeepsTheBrowsersSelection()
		{
			const string page = "/cs/Programming/ServerSideAPI/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal(new[] { "*Tab 1|Tab 2|Tab 3|Tab 4", "Tab 1.0|Tab 1.1|Tab 1.2|Tab 1.3" }, Site.ShownRows(html, "RadTabStrip1"));

			string[] selected = Site.Field(html, "RadTabStrip1").Split(',');
			selected[0] = "2";
			html = _site.PostBack(page, html, "RadTabStrip1", string.Join(",", selected));
			Assert.Equal(new[] { "Tab 1|Tab 2|*Tab 3|Tab 4", "Tab 3.0|Tab 3.1|Tab 3.2|Tab 3.3" }, Site.ShownRows(html, "RadTabStrip1"));
		}
	}
}
