/*
 * Exercises the multipage examples through the running site that the "Site" collection fixture
 * shares among these test classes. Each test first fetches a page, then posts it back built from
 * that fetched HTML, because PostBack resends the hidden fields it finds there. Each response is
 * checked two ways: ShownRows reads the tab rows, and ShownViews reads which page views are
 * rendered visible.
 */
using System.Linq;
using System.Text.RegularExpressions;
using Xunit;

namespace TabStripExamples.Tests
{
	[Collection("Site")]
	public class MultiPagePages
	{
		private readonly Site _site;

		public MultiPagePages(Site site)
		{
			_site = site;
		}

		/// <summary>
		/// The IDs of the page views that the page shows, joined by ",".
		/// </summary>
		public static string ShownViews(string html)
		{
			// Singleline lets the group run from the RadMultiPage1 div to the end of the document.
			// If that div is missing, the group is empty and the method returns "".
			string multiPage = Regex.Match(html, "<div id=\"RadMultiPage1\">(.*)", RegexOptions.Singleline).Groups[1].Value;
			// Only divs whose tag is exactly an id and nothing else match. A view rendered with a
			// style attribute, as the hidden ones are, is skipped, so the result lists only shown
			// views.
			return string.Join(",", Regex.Matches(multiPage, "<div id=\"(\\w+)\">").Cast<Match>().Select(view => view.Groups[1].Value));
		}

		[Theory]
		[InlineData("FirstLook")]
		[InlineData("MultiPage")]
		public void TabsShowTheirPageViewsAndKeepThemAfterPostBack(string name)
		{
			string page = "/cs/Functionality/" + name + "/Default.aspx";
			string html = _site.Get(page);
			// The client data lists the seven view IDs in tab order, which is why tab index 3
			// below maps to Pageview3.
			Assert.Contains("pageViews:[\"Page1\",\"Pageview1\",\"Pageview2\",\"Pageview3\",\"Pageview4\",\"Pageview5\",\"Pageview6\"]", html);
			Assert.Equal("Page1", ShownViews(html));

			// The first entry of the posted strip value is the root row's selected index, here 3,
			// the fourth tab.
			html = _site.PostBack(page, html, "RadTabStrip1", "3,-1,-1,-1,-1,-1,-1,-1");
			// A single string means only one row of tabs is rendered; "*" marks the selected tab.
			Assert.Equal(new[] { "Page 1|Page view 1|Page view 2|*Page view 3|Page view 4|Page view 5|Page view 6" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Equal("Pageview3", ShownViews(html));
		}

		[Fact]
		public void ValidationRunsTheValidatorsWhenTheStripPostsBack()
		{
			const string page = "/cs/Functionality/Validation/Default.aspx";
			string html = _site.Get(page);
			Assert.Contains("causesValidation:true", html);

			// Naming the strip as the event target mimics the browser's postback from a tab click.
			// The empty TextBox1 and the malformed Textbox2 are chosen so both validators fail.
			html = _site.PostBack(page, html, "__EVENTTARGET", "RadTabStrip1", "__EVENTARGUMENT", "2", "TextBox1", "", "Textbox2", "nope");
			Assert.Contains(">Enter your name.</span>", html);
			Assert.Contains(">Enter a valid e-mail address.</span>", html);
		}

		[Fact]
		public void CvWizardValidatesTheStepAndMovesOnWithNext()
		{
			const string page = "/cs/Application/CvWizard/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal(new[] { "*Personal|!Education|!Professional|!Motivation" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Equal("Page0", ShownViews(html));

			// The first name is left out so the step is refused. The result is kept apart, and the
			// next post starts again from the first page's HTML.
			string refused = _site.PostBack(page, html, "buttonNextPers", "Next", "textSecondName", "Lee", "textEmail", "ann@example.com");
			Assert.Contains("Enter your first name.", refused);
			Assert.Equal(new[] { "*Personal|!Education|!Professional|!Motivation" }, Site.ShownRows(refused, "RadTabStrip1"));
			Assert.Equal("Page0", ShownViews(refused));
			// The same post with a first name passes validation and moves the strip and the
			// multipage on one step, to Education and Page1.
			html = _site.PostBack(page, html, "buttonNextPers", "Next", "textFirstName", "Ann", "textSecondName", "Lee", "textEmail", "ann@example.com");
			Assert.DoesNotContain("Enter your", html);
			Assert.Equal(new[] { "Personal|*Education|!Professional|!Motivation" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Equal("Page1", ShownViews(html));
			html = _site.PostBack(page, html, "buttonSubmit", "Submit", "editorMotivation", "Because.");
			// The editor renders a line break before the posted text inside its textarea.
			Assert.Contains("id=\"editorMotivation\">\r\nBecause.</textarea>", html);
		}

		[Fact]
		public void AddDynamicUserControlsKeepsTheTypedTextInBothViews()
		{
			const string page = "/cs/Application/AddDynamicUserControls/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal(new[] { "*Corporate|Personal" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Equal("pv0", ShownViews(html));

			// Switches to the second tab while posting both user controls' text boxes in one
			// request.
			html = _site.PostBack(page, html, "RadTabStrip1", "1,-1,-1", "pv0uc$textCompany", "Acme", "pv1uc$textName", "Ann");
			Assert.Equal("pv1", ShownViews(html));
			// pv0 is no longer shown, yet its field keeps the posted value.
			Assert.Equal("Acme", Site.Field(html, "pv0uc$textCompany"));
			Assert.Equal("Ann", Site.Field(html, "pv1uc$textName"));
		}
	}
}
