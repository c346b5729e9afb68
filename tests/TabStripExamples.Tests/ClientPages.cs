using System.Linq;
using System.Text.RegularExpressions;
using Xunit;

namespace TabStripExamples.Tests
{
	[Collection("Site")]
	public class ClientPages
	{
		private readonly Site _site;

		public ClientPages(Site site)
		{
			_site = site;
		}

		/// <summary>
		/// The handler names in the strip's client options, which the page's functions must match.
		/// </summary>
		public static string Events(string html)
		{
			string events = Regex.Match(html, "events:\\{(.*?)\\}").Groups[1].Value;
			foreach (Match name in Regex.Matches(events, ":\"(\\w+)\""))
				Assert.Contains("function " + name.Groups[1].Value + "(", html);
			return events;
		}

		[Fact]
		public void ClientEventsHandlerNamesFollowTheCheckBoxesAcrossPostbacks()
		{
			const string page = "/cs/Programming/ClientEvents/Default.aspx";
			string html = _site.Get(page);
			Assert.Equal("MouseOver:\"OnMouseOver\",MouseOut:\"OnMouseOut\",TabSelecting:\"OnSelecting\",TabSelected:\"OnSelected\",TabUnSelected:\"OnUnSelected\"", Events(html));
			html = _site.PostBack(page, html, "__EVENTTARGET", "MouseOver", "MouseOut", "on", "TabSelecting", "on", "TabSelected", "on", "TabUnSelected", "on");
			html = _site.PostBack(page, html, "__EVENTTARGET", "TabSelected", "MouseOut", "on", "TabSelecting", "on", "TabUnSelected", "on");
			Assert.Equal("MouseOver:\"\",MouseOut:\"OnMouseOut\",TabSelecting:\"OnSelecting\",TabSelected:\"\",TabUnSelected:\"OnUnSelected\"", Events(html));
		}

		[Fact]
		public void ClientSideApiHandsThePageTheStripObject()
		{
			string html = _site.Get("/cs/Programming/ClientSideAPI/Default.aspx");
			Assert.Equal(new[] { "*Home|Products|Support" }, Site.ShownRows(html, "RadTabStrip1"));
			Assert.Contains("window[\"RadTabStrip1\"] = new RadTabStrip(", html);
			string script = Regex.Matches(html, "<script src=\"[^\"]*\"").Cast<Match>().Select(tag => _site.Get(Site.Attribute(tag.Value, "src"))).Single(text => text.Contains("function RadTabStrip("));
			Assert.Contains("RadTab.prototype.Disable", script);
		}
	}
}
