using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using Xunit;

namespace TabStripExamples.Tests
{
	/// <summary>
	/// Runs the start script on free ports while the tests run, and requests its pages: a GET, or a
	/// postback that sends back every hidden field of the page with the changes a test names.
	/// </summary>
	public class Site : IDisposable
	{
		private readonly Process _server;
		private readonly HttpClient _client = new HttpClient();
		private readonly string _baseUrl;

		public Site()
		{
			string root = AppDomain.CurrentDomain.BaseDirectory;
			while (!File.Exists(Path.Combine(root, "start.sh")))
				root = Path.GetDirectoryName(root.TrimEnd('/'));
			ProcessStartInfo start = new ProcessStartInfo("bash", Path.Combine(root, "start.sh")) { UseShellExecute = false };
			int port = FreePort();
			start.EnvironmentVariables["PORT"] = port.ToString();
			start.EnvironmentVariables["FASTCGI_PORT"] = FreePort().ToString();
			_server = Process.Start(start);
			_baseUrl = "http://127.0.0.1:" + port;
			for (int tries = 0; ; tries++)
			{
				try
				{
					if (_client.GetAsync(_baseUrl + "/cs/").Result.StatusCode != HttpStatusCode.BadGateway)
						break;
				}
				catch (AggregateException) when (tries < 120)
				{
				}
				Thread.Sleep(500);
			}
		}

		private static int FreePort()
		{
			TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
			listener.Start();
			int port = ((IPEndPoint)listener.LocalEndpoint).Port;
			listener.Stop();
			return port;
		}

		public string Get(string path)
		{
			return Read(_client.GetAsync(_baseUrl + path).Result);
		}

		/// <summary>
		/// Posts the page's form back: its hidden fields, then the name and value pairs given,
		/// where a null value leaves the field out.
		/// </summary>
		public string PostBack(string path, string html, params string[] changes)
		{
			Dictionary<string, string> fields = new Dictionary<string, string>();
			foreach (Match input in Regex.Matches(html, "<input [^>]*type=\"hidden\"[^>]*>"))
				fields[Attribute(input.Value, "name")] = Attribute(input.Value, "value");
			for (int i = 0; i < changes.Length; i += 2)
				fields[changes[i]] = changes[i + 1];
			string body = string.Join("&", fields.Where(field => field.Value != null).Select(field => WebUtility.UrlEncode(field.Key) + "=" + WebUtility.UrlEncode(field.Value)));
			return Read(_client.PostAsync(_baseUrl + path, new StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")).Result);
		}

		private static string Read(HttpResponseMessage response)
		{
			string html = response.Content.ReadAsStringAsync().Result;
			Assert.True(response.IsSuccessStatusCode, html);
			return html;
		}

		/// <summary>
		/// The value of the page's input of that name.
		/// </summary>
		public static string Field(string html, string name)
		{
			return Attribute(Regex.Match(html, "<input [^>]*name=\"" + Regex.Escape(name) + "\"[^>]*>").Value, "value");
		}

		public static string Attribute(string tag, string name)
		{
			Match value = Regex.Match(tag, "\\s" + name + "=\"([^\"]*)\"");
			return value.Success ? WebUtility.HtmlDecode(value.Groups[1].Value) : null;
		}

		/// <summary>
		/// The tab rows of a strip as the browser shows them, one string a row: the texts joined
		/// by "|", the selected tab marked "*" and a disabled one "!".
		/// </summary>
		public static string[] ShownRows(string html, string stripId)
		{
			string strip = Regex.Match(html, "<div class=\"RadTabStrip[^\"]*\" id=\"" + stripId + "\".*?<input ", RegexOptions.Singleline).Value;
			return Regex.Matches(strip, "<ul class=\"rtsRow\" data-k=\"\\d+\">(.*?)</ul>").Cast<Match>()
				.Select(row => string.Join("|", Regex.Matches(row.Groups[1].Value, "<li class=\"([^\"]*)\"[^>]*><a [^>]*>(.*?)</a></li>").Cast<Match>()
					.Select(tab => (tab.Groups[1].Value.Contains("rtsSelected") ? "*" : "") + (tab.Groups[1].Value.Contains("rtsDisabled") ? "!" : "") + tab.Groups[2].Value)))
				.ToArray();
		}

		public void Dispose()
		{
			Process.Start("kill", "-TERM " + _server.Id).WaitForExit();
			_server.WaitForExit(10000);
		}
	}

	[CollectionDefinition("Site")]
	public class SiteCollection : ICollectionFixture<Site>
	{
	}
}
