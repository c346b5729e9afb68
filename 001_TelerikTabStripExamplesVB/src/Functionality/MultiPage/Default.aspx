<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Functionality.MultiPage.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Multipage</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" MultiPageID="RadMultiPage1" SelectedIndex="0">
			<Tabs>
				<radts:Tab Text="Page 1" />
				<radts:Tab Text="Page view 1" />
				<radts:Tab Text="Page view 2" />
				<radts:Tab Text="Page view 3" />
				<radts:Tab Text="Page view 4" />
				<radts:Tab Text="Page view 5" />
				<radts:Tab Text="Page view 6" />
			</Tabs>
		</radts:RadTabStrip>
		<radts:RadMultiPage id="RadMultiPage1" runat="server" SelectedIndex="0">
			<radts:PageView id="Page1" runat="server"><p>This is Page1.</p></radts:PageView>
			<radts:PageView id="Pageview1" runat="server"><p>This is Pageview1.</p></radts:PageView>
			<radts:PageView id="Pageview2" runat="server"><p>This is Pageview2.</p></radts:PageView>
			<radts:PageView id="Pageview3" runat="server"><p>This is Pageview3.</p></radts:PageView>
			<radts:PageView id="Pageview4" runat="server"><p>This is Pageview4.</p></radts:PageView>
			<radts:PageView id="Pageview5" runat="server"><p>This is Pageview5.</p></radts:PageView>
			<radts:PageView id="Pageview6" runat="server"><p>This is Pageview6.</p></radts:PageView>
		</radts:RadMultiPage>
		<p><input type="submit" value="Post back" /></p>
	</form>
</body>
</html>
