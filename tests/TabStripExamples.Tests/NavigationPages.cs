/*
 * Checks against the running site that the navigation example selects tabs from the "page" query
 * value, including the parent tab in the row above, and leaves every tab unselected when the value
 * names no known page.
 */
using Xunit;

namespace TabStripExamples.Tests
{
	[Collection("Site")]
	public class NavigationPages
	{
		private readonly Site _site;

		public NavigationPages(Site site)
		{
			_site = site;
		}

		[Fact]
		public void NavigationSelectsTheTabOfTheUrlWithItsParentsAndNoneForAnUnknownPage()
		{
			const string page = "/cs/Application/Navigation/Default.aspx";
			string html = _site.Get(page + "?page=hardware");
			// Hardware sits in the second row, so its parent Products is also marked selected in
			// the first row.
			Assert.Equal(new[] { "Home|*Products|Contact", "Software|*Hardware" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Contains("This is the hardware page", html);

			html = _site.Get(page);
			Assert.Equal(new[] { "*Home|Products|Contact" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Contains("This is the home page", html);

			// Markup in the query value selects nothing and comes back HTML-encoded in the page
			// text.
			html = _site.Get(page + "?page=%3Cb%3Ex%3C/b%3E");
			Assert.Equal(new[] { "Home|Products|Contact" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Contains("This is the &lt;b&gt;x&lt;/b&gt; page", html);
		}
	}
}
