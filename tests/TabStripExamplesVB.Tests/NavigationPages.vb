Imports TabStripExamples.Tests
Imports Xunit

<Collection("Site")>
Public Class NavigationPages
	Private ReadOnly _site As Site

	Public Sub New(ByVal site As Site)
		_site = site
	End Sub

	<Fact>
	Public Sub NavigationSelectsTheTabOfTheUrlWithItsParentsAndNoneForAnUnknownPage()
		Const page = "/vb/Application/Navigation/Default.aspx"
		' page=software selects the Software tab and its parent Products, each row showing its own
		' selection.
		Dim html = _site.Get(page & "?page=software")
		Assert.Equal({"Home|*Products|Contact", "*Software|Hardware"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Contains("This is the software page", html)

		html = _site.Get(page)
		Assert.Equal({"*Home|Products|Contact"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Contains("This is the home page", html)

		' An unknown page value, here an encoded <b>x</b>, selects no tab and must reach the page
		' text HTML-encoded.
		html = _site.Get(page & "?page=%3Cb%3Ex%3C/b%3E")
		Assert.Equal({"Home|Products|Contact"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Contains("This is the &lt;b&gt;x&lt;/b&gt; page", html)
	End Sub
End Class
