Imports TabStripExamples.Tests
Imports Xunit
Imports Views = TabStripExamples.Tests.MultiPagePages

<Collection("Site")>
Public Class MultiPagePages
	Private ReadOnly _site As Site

	Public Sub New(ByVal site As Site)
		_site = site
	End Sub

	<Theory>
	<InlineData("FirstLook")>
	<InlineData("MultiPage")>
	Public Sub TabsShowTheirPageViewsAndKeepThemAfterPostBack(ByVal name As String)
		Dim page = "/vb/Functionality/" & name & "/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Contains("pageViews:[""Page1"",""Pageview1"",""Pageview2"",""Pageview3"",""Pageview4"",""Pageview5"",""Pageview6""]", html)
		Assert.Equal("Page1", Views.ShownViews(html))

		' The first entry of the strip's posted field is the selected root tab and the rest stay
		' -1, so "3" picks the fourth tab, Page view 3, and only Pageview3 may show.
		html = _site.PostBack(page, html, "RadTabStrip1", "3,-1,-1,-1,-1,-1,-1,-1")
		Assert.Equal({"Page 1|Page view 1|Page view 2|*Page view 3|Page view 4|Page view 5|Page view 6"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Equal("Pageview3", Views.ShownViews(html))
	End Sub

	<Fact>
	Public Sub ValidationRunsTheValidatorsWhenTheStripPostsBack()
		Const page = "/vb/Functionality/Validation/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Contains("causesValidation:true", html)

		' Naming the strip as __EVENTTARGET raises its postback, and an empty name together with a
		' malformed address must make both validators report.
		html = _site.PostBack(page, html, "__EVENTTARGET", "RadTabStrip1", "__EVENTARGUMENT", "2", "TextBox1", "", "Textbox2", "nope")
		Assert.Contains(">Enter your name.</span>", html)
		Assert.Contains(">Enter a valid e-mail address.</span>", html)
	End Sub

	<Fact>
	Public Sub CvWizardValidatesTheStepAndMovesOnWithNext()
		Const page = "/vb/Application/CvWizard/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal({"*Personal|!Education|!Professional|!Motivation"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Equal("Page0", Views.ShownViews(html))

		' textFirstName is left out so the step is refused; the wizard must stay on Personal with
		' Page0 shown.
		Dim refused = _site.PostBack(page, html, "buttonNextPers", "Next", "textSecondName", "Lee", "textEmail", "ann@example.com")
		Assert.Contains("Enter your first name.", refused)
		Assert.Equal({"*Personal|!Education|!Professional|!Motivation"}, Site.ShownRows(refused, "RadTabStrip1"))
		Assert.Equal("Page0", Views.ShownViews(refused))
		' This posts from the original html, not from refused, so the accepted step starts from
		' the same state as the refused one.
		html = _site.PostBack(page, html, "buttonNextPers", "Next", "textFirstName", "Ann", "textSecondName", "Lee", "textEmail", "ann@example.com")
		Assert.DoesNotContain("Enter your", html)
		Assert.Equal({"Personal|*Education|!Professional|!Motivation"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Equal("Page1", Views.ShownViews(html))
		html = _site.PostBack(page, html, "buttonSubmit", "Submit", "editorMotivation", "Because.")
		' A multiline TextBox renders a line break right after the opening textarea tag, hence the
		' vbCrLf before the posted text.
		Assert.Contains("id=""editorMotivation"">" & vbCrLf & "Because.</textarea>", html)
	End Sub

	<Fact>
	Public Sub AddDynamicUserControlsKeepsTheTypedTextInBothViews()
		Const page = "/vb/Application/AddDynamicUserControls/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal({"*Corporate|Personal"}, Site.ShownRows(html, "RadTabStrip1"))
		Assert.Equal("pv0", Views.ShownViews(html))

		' Both user controls' fields are posted along with the switch to the second tab, and each
		' value must come back even though only pv1 is shown.
		html = _site.PostBack(page, html, "RadTabStrip1", "1,-1,-1", "pv0uc$textCompany", "Acme", "pv1uc$textName", "Ann")
		Assert.Equal("pv1", Views.ShownViews(html))
		Assert.Equal("Acme", Site.Field(html, "pv0uc$textCompany"))
		Assert.Equal("Ann", Site.Field(html, "pv1uc$textName"))
	End Sub
End Class
