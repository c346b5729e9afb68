/*
 * Checks the client side of the example pages: the handler names the strip passes to its script,
 * the client object the page receives, and what a click does when the strip's script runs in node
 * against the page's HTML. RunStrip gives node only the document members the script reads, built
 * from the rendered rows, tabs and hidden field, then runs the script, the page's constructor call
 * and the test's lines, and returns what they print.
 */
using System.Diagnostics;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web;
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
			// Non-greedy, so it stops at the first closing brace, which ends the events object
			// because handler names hold no braces.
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
			// __EVENTTARGET names the check box that posted, and unchecked boxes are left out of
			// the post: the first postback drops MouseOver, the second TabSelected.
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
			Assert.Contains("RadTab.prototype.Disable", Script(html));
		}

		[Fact]
		public void ATabWhoseSelectionIsRefusedDoesNotFollowItsLink()
		{
			string html = _site.Get("/cs/Application/Navigation/Default.aspx");
			// Each click prints whether the link was prevented and the hidden field: refused, it
			// is prevented and the root selection stays 0; allowed, the link is followed and the
			// root selection becomes 2. The six numbers are the page's six containers.
			Assert.Equal("true 0,-1,-1,-1,-1,-1\nfalse 2,-1,-1,-1,-1,-1\n", RunStrip(html, @"
				var prevented;
				function Click(k) { prevented = false; items[k].onclick({ preventDefault: function () { prevented = true; } }); console.log(prevented + ' ' + state.value); }
				window.Refuse = function () { return false; };
				RadTabStrip1.Options.events.TabSelecting = 'Refuse';
				Click(2);
				RadTabStrip1.Options.events.TabSelecting = '';
				Click(2);"));
		}

		private string Script(string html)
		{
			// Fetches each external script and keeps the one that defines RadTabStrip; Single
			// fails when none or several do.
			return Regex.Matches(html, "<script src=\"[^\"]*\"").Cast<Match>().Select(tag => _site.Get(Site.Attribute(tag.Value, "src"))).Single(text => text.Contains("function RadTabStrip("));
		}

		/// <summary>
		/// Runs the client script in node over the strip RadTabStrip1 of the page, with only the parts
		/// of a browser document that the script reads, then the given lines; returns what they print.
		/// </summary>
		private string RunStrip(string html, string lines)
		{
			ProcessStartInfo start = new ProcessStartInfo("node") { UseShellExecute = false, RedirectStandardInput = true, RedirectStandardOutput = true };
			using (Process node = Process.Start(start))
			{
				// The page and the script go in as encoded JavaScript string literals so quotes
				// and line breaks survive.
				node.StandardInput.Write("var html = " + HttpUtility.JavaScriptStringEncode(html, true) + ", script = " + HttpUtility.JavaScriptStringEncode(Script(html), true) + @";
					var items = [], rows = [], state = { value: /id=""RadTabStrip1_Selected""[^>]* value=""([^""]*)""/.exec(html)[1] };
					var strip = { getElementsByTagName: function () { return items; }, querySelector: function () { return null; }, querySelectorAll: function () { return rows; } };
					global.window = global;
					global.document = { getElementById: function (id) { return id == 'RadTabStrip1' ? strip : state; } };
					for (const row of html.matchAll(/<ul class=""rtsRow"" data-k=""(\d+)""[^>]*>(.*?)<\/ul>/g))
					{
						const ul = { style: {}, getAttribute: function () { return row[1]; } };
						rows.push(ul);
						for (const tab of row[2].matchAll(/<li class=""([^""]*)"" data-k=""(\d+)""[^>]*><a href=""([^""]*)"">(.*?)<\/a><\/li>/g))
						{
							const link = { innerHTML: tab[4], href: tab[3], getAttribute: function () { return tab[3]; } };
							items.push({ className: tab[1], parentNode: ul, getAttribute: function () { return tab[2]; }, getElementsByTagName: function () { return [link]; } });
						}
					}
					require('vm').runInThisContext(script + /<script type=""text\/javascript"">(window\[.*?)<\/script>/.exec(html)[1]);" + lines);
				// Closing input ends the program node reads, so it runs; output is read to the end
				// before waiting, so a full pipe cannot block node.
				node.StandardInput.Close();
				string output = node.StandardOutput.ReadToEnd();
				node.WaitForExit();
				return output;
			}
		}
	}
}
