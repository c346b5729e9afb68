/*
 * Tests RadMultiPage and its link to RadTabStrip in memory, without the site. One test saves view
 * state from one instance and loads it into a fresh instance built the same way. Another posts a
 * strip value and renders the multipage to see which view is visible. A third checks that the
 * PageViews list and Controls stay aligned.
 */
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Web.UI;
using Telerik.WebControls;
using Xunit;

namespace TabStripExamples.Tests
{
	public class MultiPageRules
	{
		/// <summary>
		/// Saves and loads its view state as the page does on a postback.
		/// </summary>
		private class PostedMultiPage : RadMultiPage
		{
			/// <summary>
			/// Exposes the protected view-state save and load, so a test can replay a postback by
			/// hand.
			/// </summary>
			public object SaveState()
			{
				return SaveViewState();
			}

			public void LoadState(object state)
			{
				LoadViewState(state);
			}
		}

		/// <summary>
		/// Adds the view as parsed markup, standing for one declared in the page, so both instances
		/// in the test start from the same declared view.
		/// </summary>
		private static PostedMultiPage WithDeclaredView()
		{
			PostedMultiPage multiPage = new PostedMultiPage();
			((IParserAccessor)multiPage).AddParsedSubObject(new PageView { ID = "declared" });
			return multiPage;
		}

		[Fact]
		public void PageViewsAddedByCodeComeBackWithTheirIdsAndIndicesFromTheFirstOfThem()
		{
			PostedMultiPage before = WithDeclaredView();
			before.PageViews.Add(new PageView { ID = "a" });
			before.PageViews.Add(new PageView { ID = "b" });

			PostedMultiPage after = WithDeclaredView();
			List<string> created = new List<string>();
			// Records each view the load recreates as its ID followed by the index passed with it.
			after.PageViewItemCreated += (view, index) => created.Add(view.ID + index);
			after.LoadState(before.SaveState());
			// The indices count from the first view added by code (a0), not from its place in
			// PageViews, where "declared" holds 0.
			Assert.Equal(new[] { "a0", "b1" }, created);
			Assert.Equal(new[] { "declared", "a", "b" }, after.PageViews.Cast<PageView>().Select(view => view.ID));
		}

		[Fact]
		public void TheShownPageViewFollowsThePostedRootTab()
		{
			// MultiPageID ties the strip to the multipage, and both are placed in one Page.
			RadTabStrip strip = new RadTabStrip { ID = "strip", MultiPageID = "multiPage" };
			strip.Tabs.Add(new Tab("A"));
			strip.Tabs.Add(new Tab("B"));
			strip.Tabs[1].Tabs.Add(new Tab("B.0"));
			RadMultiPage multiPage = new RadMultiPage { ID = "multiPage" };
			multiPage.PageViews.Add(new PageView { ID = "a" });
			multiPage.PageViews.Add(new PageView { ID = "b" });
			Page page = new Page();
			page.Controls.Add(strip);
			page.Controls.Add(multiPage);

			((IPostBackDataHandler)strip).LoadPostData("strip", new NameValueCollection { { "strip", "1,-1,0,-1" } });
			StringWriter html = new StringWriter();
			multiPage.RenderControl(new HtmlTextWriter(html));
			// The posted root index 1 makes view "b" the shown one even though a child of tab B is
			// also selected. "a" is rendered hidden with display:none.
			Assert.Contains("<div id=\"a\" style=\"display:none;\">", html.ToString());
			Assert.Contains("<div id=\"b\">", html.ToString());
		}

		[Fact]
		public void PageViewCollectionKeepsControlsInStepWithItsList()
		{
			RadMultiPage multiPage = new RadMultiPage();
			((IParserAccessor)multiPage).AddParsedSubObject(new LiteralControl(" "));
			// The views have no IDs, so the asserts compare the controls by reference.
			PageView a = new PageView(), b = new PageView(), c = new PageView();
			multiPage.PageViews.Add(a);
			multiPage.PageViews.Add(b);
			multiPage.PageViews.Add(c);
			multiPage.PageViews.RemoveAt(1);
			// Removing by index drops the middle control. The whitespace literal parsed in earlier
			// is not among the controls either.
			Assert.Equal(new Control[] { a, c }, multiPage.Controls.Cast<Control>());
			multiPage.PageViews.Remove(a);
			Assert.Equal(new Control[] { c }, multiPage.Controls.Cast<Control>());
			multiPage.PageViews.Clear();
			Assert.Empty(multiPage.Controls);
		}
	}
}
