Imports TabStripExamples.Tests
Imports Xunit

<Collection("Site")>
Public Class ClientPages
	Private ReadOnly _site As Site

	Public Sub New(ByVal site As Site)
		_site = site
	End Sub

	<Fact>
	Public Sub ClientEventsHandlerNamesFollowTheCheckBoxesAcrossPostbacks()
		Const page = "/vb/Programming/ClientEvents/Default.aspx"
		Dim html = _site.Get(page)
		Assert.Equal("MouseOver:""OnMouseOver"",MouseOut:""OnMouseOut"",TabSelecting:""OnSelecting"",TabSelected:""OnSelected"",TabUnSelected:""OnUnSelected""", TabStripExamples.Tests.ClientPages.Events(html))
		' Only four checkboxes are posted, so MouseOver counts as unchecked because a cleared box
		' sends no field; the next postback likewise drops TabSelected while MouseOver stays
		' absent.
		html = _site.PostBack(page, html, "__EVENTTARGET", "MouseOver", "MouseOut", "on", "TabSelecting", "on", "TabSelected", "on", "TabUnSelected", "on")
		html = _site.PostBack(page, html, "__EVENTTARGET", "TabSelected", "MouseOut", "on", "TabSelecting", "on", "TabUnSelected", "on")
		' An empty handler name means the event is switched off; MouseOver still being empty shows
		' the first change survived the second postback.
		Assert.Equal("MouseOver:"""",MouseOut:""OnMouseOut"",TabSelecting:""OnSelecting"",TabSelected:"""",TabUnSelected:""OnUnSelected""", TabStripExamples.Tests.ClientPages.Events(html))
	End Sub
End Class
