/*
 * Unit tests of RadTabStrip selection rules, built in memory: how removing tabs moves the selected
 * index, and how a posted value sets the innermost selected tab.
 */
using System.Collections.Specialized;
using System.Web.UI;
using Telerik.WebControls;
using Xunit;

namespace TabStripExamples.Tests
{
	public class TabRules
	{
		/// <summary>
		/// Builds a flat strip whose tabs are labelled "Tab 0" upward.
		/// </summary>
		private static RadTabStrip Strip(int tabs)
		{
			RadTabStrip strip = new RadTabStrip();
			for (int i = 0; i < tabs; i++)
				strip.Tabs.Add(new Tab("Tab " + i));
			return strip;
		}

		/// <summary>
		/// The strip reads its value under the posted key it is given, so the key and the
		/// collection entry must match.
		/// </summary>
		private static void Post(RadTabStrip strip, string selected)
		{
			((IPostBackDataHandler)strip).LoadPostData("s", new NameValueCollection { { "s", selected } });
		}

		[Fact]
		public void RemovingOrClearingTabsKeepsTheOwnersSelectionOnTheSameTabOrOnNone()
		{
			RadTabStrip strip = Strip(4);
			// Worked case: selecting index 2 of four, then removing tabs 3 and 0, leaves the same
			// tab selected, now at index 1.
			strip.SelectedIndex = 2;
			Tab selected = strip.SelectedTab;
			strip.Tabs.Remove(strip.Tabs[3]);
			strip.Tabs.Remove(strip.Tabs[0]);
			Assert.Same(selected, strip.SelectedTab);
			strip.Tabs.Remove(selected);
			Assert.Equal(-1, strip.SelectedIndex);
			strip.SelectedIndex = 0;
			strip.Tabs.Clear();
			Assert.Equal(-1, strip.SelectedIndex);
		}

		[Fact]
		public void InnerMostSelectedTabIsTheDeepestTabSelectedInTheBrowser()
		{
			RadTabStrip strip = Strip(2);
			strip.Tabs[1].Tabs.Add(new Tab("Child"));
			// Root index 1 with -1 for tab 1's children makes tab 1 itself the innermost selected
			// tab.
			Post(strip, "1,-1,-1,-1");
			Assert.Same(strip.Tabs[1], strip.InnerMostSelectedTab);
			Post(strip, "1,-1,0,-1");
			Assert.Same(strip.Tabs[1].Tabs[0], strip.InnerMostSelectedTab);
		}

		[Fact]
		public void AnEmptyStripHasNoInnerMostTabAndTakesItsPostedSelection()
		{
			// SelectedIndex 0 on a strip with no tabs still yields no innermost tab.
			RadTabStrip strip = new RadTabStrip { SelectedIndex = 0 };
			Assert.Null(strip.InnerMostSelectedTab);
			Post(strip, "-1");
			Assert.Equal(-1, strip.SelectedIndex);
		}
	}
}
