<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Programming.ServerSideAPI.DefaultCS" %>
<!DOCTYPE html>
<html>
<head><title>Server-side API</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" />
		<p><input type="submit" value="Post back" /></p>
	</form>
</body>
</html>
