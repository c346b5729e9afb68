/*
 * Checks the appearance example pages through the shared Site fixture: each test loads a page,
 * posts back the page's radio-button or check-box choices, and reads the strip's skin, classes,
 * skin list and scroll layout from the returned HTML with regular expressions. The helpers also
 * request the linked stylesheet and each listed thumbnail through Site.Get.
 */
using System.Linq;
using System.Text.RegularExpressions;
using Xunit;

namespace TabStripExamples.Tests
{
	[Collection("Site")]
	public class AppearancePages
	{
		private readonly Site _site;

		public AppearancePages(Site site)
		{
			_site = site;
		}

		/// <summary>
		/// The skin whose stylesheet the strip links, which must be served, and the strip's classes.
		/// </summary>
		public static string Look(Site site, string html)
		{
			// Group 1 is the stylesheet URL and group 2 the skin folder name; the second match
			// takes the classes after the fixed "RadTabStrip", giving e.g. "Default
			// RadTabStrip_Default rtsHorizontalTopToBottom rtsAlignLeft".
			Match skin = Regex.Match(html, "href=\"([^\"]*/Skins/(\\w+)/styles.css)\"");
			site.Get(skin.Groups[1].Value);
			return skin.Groups[2].Value + " " + Regex.Match(html, "class=\"RadTabStrip ([^\"]*)\"").Groups[1].Value;
		}

		/// <summary>
		/// The skins listed, by name, the checked one marked "*"; each one's thumbnail must be served.
		/// </summary>
		public static string Skins(Site site, string page, string html)
		{
			// The backreference ties each radio value to a thumbnail of the same name, so a skin
			// whose image has another name is not counted.
			MatchCollection items = Regex.Matches(html, "value=\"(\\w+)\"( checked)?[^>]*><label[^>]*><img src='thumbnails/\\1.gif'");
			foreach (Match item in items)
				site.Get(page.Replace("Default.aspx", "thumbnails/" + item.Groups[1].Value + ".gif"));
			// Sorted by name without the star, so moving the check keeps the order: "*Default
			// Outlook" becomes "Default *Outlook".
			return string.Join(" ", items.Cast<Match>().Select(item => (item.Groups[2].Success ? "*" : "") + item.Groups[1].Value).OrderBy(item => item.TrimStart('*')));
		}

		public static string Checked(string html)
		{
			return string.Join(" ", Regex.Matches(html, "value=\"(\\w+)\" checked").Cast<Match>().Select(item => item.Groups[1].Value));
		}

		/// <summary>
		/// The order of the scroll buttons and the view of the root row, and whether a click scrolls one tab.
		/// </summary>
		public static string Scrolling(string html)
		{
			// Only the text from the scroll wrapper to the hidden field is searched, so classes
			// elsewhere are not counted; parts come out in document order, e.g.
			// "Previous|View|Next" for Middle.
			return string.Join("|", Regex.Matches(Regex.Match(html, "rtsScroll.*_Selected").Value, "class=\"rts(Previous|View|Next)\"").Cast<Match>().Select(part => part.Groups[1].Value))
				+ " " + Regex.Match(html, "perTabScrolling:(\\w+)").Groups[1].Value;
		}

		[Fact]
		public void HorizontalListsTheHorizontalSkinsAndKeepsTheChosenOne()
		{
			const string page = "/cs/Appearance/Horizontal/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal("*Default Outlook", Skins(_site, page, html));
			Assert.Equal("Default RadTabStrip_Default rtsHorizontalTopToBottom rtsAlignLeft", Look(_site, html));

			// Posted twice with the same choice, to check the skin stays after a postback that
			// changes nothing.
			html = _site.PostBack(page, _site.PostBack(page, html, "RadioButtonList1", "Outlook"), "RadioButtonList1", "Outlook");
			Assert.Equal("Default *Outlook", Skins(_site, page, html));
			Assert.Equal("Outlook RadTabStrip_Outlook rtsHorizontalTopToBottom rtsAlignLeft", Look(_site, html));
		}

		[Fact]
		public void VerticalListsTheVerticalSkins()
		{
			const string page = "/cs/Appearance/Vertical/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal("VerticalOutlook *VerticalSimple", Skins(_site, page, html));
			Assert.Equal("VerticalSimple RadTabStrip_VerticalSimple rtsVerticalLeftToRight rtsAlignLeft", Look(_site, html));

			html = _site.PostBack(page, html, "RadioButtonList1", "VerticalOutlook");
			Assert.Equal("VerticalOutlook RadTabStrip_VerticalOutlook rtsVerticalLeftToRight rtsAlignLeft", Look(_site, html));
		}

		[Fact]
		public void AlignmentKeepsOrientationAndAlignThroughEachOthersPostBacks()
		{
			const string page = "/cs/Functionality/Alignment/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal("Horizontal Left", Checked(html));
			Assert.Equal("Outlook RadTabStrip_Outlook rtsHorizontalTopToBottom rtsAlignLeft", Look(_site, html));

			// Each postback sends both lists, so changing one must keep the other's value;
			// Vertical also switches the skin to VerticalSimple.
			html = _site.PostBack(page, html, "Radiobuttonlist1", "Vertical", "Radiobuttonlist2", "Left");
			html = _site.PostBack(page, html, "Radiobuttonlist1", "Vertical", "Radiobuttonlist2", "Justify");
			Assert.Equal("VerticalSimple RadTabStrip_VerticalSimple rtsVerticalLeftToRight rtsAlignJustify", Look(_site, html));
			html = _site.PostBack(page, html, "Radiobuttonlist1", "Horizontal", "Radiobuttonlist2", "Justify");
			Assert.Equal("Outlook RadTabStrip_Outlook rtsHorizontalTopToBottom rtsAlignJustify", Look(_site, html));
		}

		[Fact]
		public void ScrollingTabsPlacesTheButtonsByPositionAndKeepsPerTabScrolling()
		{
			const string page = "/cs/Functionality/ScrollingTabs/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal("View|Previous|Next false", Scrolling(html));

			// The first page shows the Right layout; posting Middle without the check box leaves
			// it out of the post, so per-tab scrolling turns off.
			html = _site.PostBack(page, html, "ButtonsPosition", "Left", "PerTabScrollingCheckBox", "on");
			Assert.Equal("Previous|Next|View true", Scrolling(html));
			html = _site.PostBack(page, html, "ButtonsPosition", "Middle");
			Assert.Equal("Previous|View|Next false", Scrolling(html));
		}
	}
}
