/*
 * Runs the server-side programming examples on the shared site. Each test posts back strip values
 * and button names to drive the page's handlers, then reads the resulting tab rows with ShownRows.
 * A later post always starts from the HTML the previous one returned, so state changes carry over
 * from one step to the next. Labels in the output are checked where a handler writes the clicked
 * tab's text.
 */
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

			// Starts from the strip value the page rendered and changes only the root entry, so
			// every other entry stays as the page wrote it.
			string[] selected = Site.Field(html, "RadTabStrip1").Split(',');
			selected[0] = "2";
			html = _site.PostBack(page, html, "RadTabStrip1", string.Join(",", selected));
			Assert.Equal(new[] { "Tab 1|Tab 2|*Tab 3|Tab 4", "Tab 3.0|Tab 3.1|Tab 3.2|Tab 3.3" }, Site.ShownRows(html, "RadTabStrip1"));
		}

		[Fact]
		public void AddRemoveDisableChangeTheInnermostSelectedTabsAndKeepTheChanges()
		{
			const string page = "/cs/Programming/AddRemoveDisable/Default.aspx";
			string[] fresh = { "*Root Level Tab 0|Root Level Tab 1|Root Level Tab 2|Root Level Tab 3" };
			// Naming Button1 with an empty value triggers its click. With root tab 2 selected, the
			// click adds a child under that tab, which lengthens the next posted value by one
			// entry.
			string html = _site.PostBack(page, _site.Get(page), "RadTabStrip1", "2,-1,-1,-1,-1", "Button1", "");
			// Selects the new child (the 0 after tab 2's entry) so the next Button1 click adds a
			// child beneath it, giving the two "Child Tab 1" rows asserted below.
			html = _site.PostBack(page, html, "RadTabStrip1", "2,-1,-1,0,-1,-1", "Button1", "");
			// Button2 removes the selected root tab 2 from the second strip.
			html = _site.PostBack(page, html, "RadTabStrip2", "2,-1,-1,-1,-1", "Button2", "");
			Assert.Equal(new[] { "*Root Level Tab 0|Root Level Tab 1|Root Level Tab 3" }, Site.ShownRows(html, "RadTabStrip2"));
			// Button3 disables the selected tab 1 of the third strip, shown later as "*!".
			html = _site.PostBack(page, html, "RadTabStrip3", "1,-1,-1,-1,-1", "Button3", "");
			// Repeated Button2 clicks without a posted strip value keep removing tabs until the
			// second strip renders no rows.
			for (int i = 0; i < 4; i++)
				html = _site.PostBack(page, html, "Button2", "");
			Assert.Empty(Site.ShownRows(html, "RadTabStrip2"));
			Assert.Equal(new[] { "Root Level Tab 0|Root Level Tab 1|*Root Level Tab 2|Root Level Tab 3", "*Child Tab 1", "Child Tab 1" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Contains("style=\"width:60px\"><a href=\"#\">Child Tab 1", html);
			Assert.Equal(new[] { "Root Level Tab 0|*!Root Level Tab 1|Root Level Tab 2|Root Level Tab 3" }, Site.ShownRows(html, "RadTabStrip3"));

			// Button4 is posted first and its result feeds the Button5 post. Together they return
			// both strips to their fresh tabs.
			html = _site.PostBack(page, _site.PostBack(page, html, "Button4", ""), "Button5", "");
			Assert.Equal(fresh, Site.ShownRows(html, "RadTabStrip2"));
			Assert.Equal(fresh, Site.ShownRows(html, "RadTabStrip3"));
		}

		[Fact]
		public void ServerEventsShowsTheClickedTabsText()
		{
			const string page = "/cs/Programming/ServerEvents/Default.aspx";
			string html = _site.Get(page);
			Assert.Contains("autoPostBack:true", html);
			// Posts both the selection and an event target, as autoPostBack does, so the server
			// event fires and writes the clicked tab's text into Label1.
			html = _site.PostBack(page, html, "RadTabStrip1", "1,-1,-1,-1", "__EVENTTARGET", "RadTabStrip1", "__EVENTARGUMENT", "2");
			Assert.Contains("<span id=\"Label1\">Products</span>", html);
			html = _site.PostBack(page, html, "RadTabStrip1", "2,-1,-1,-1", "__EVENTTARGET", "RadTabStrip1", "__EVENTARGUMENT", "3");
			Assert.Contains("<span id=\"Label1\">Support</span>", html);
		}
	}
}
