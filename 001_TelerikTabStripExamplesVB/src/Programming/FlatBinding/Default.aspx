<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Programming.FlatBinding.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Flat binding</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" DataTextField="Text" DataNavigateUrlField="Url" />
		<p><asp:Label id="Label1" runat="server" /></p>
	</form>
</body>
</html>
