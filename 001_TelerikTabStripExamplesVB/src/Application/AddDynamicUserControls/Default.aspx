<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Application.AddDynamicUserControls.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Add dynamic user controls</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" MultiPageID="RadMultiPage1" />
		<radts:RadMultiPage id="RadMultiPage1" runat="server" />
		<p><input type="submit" value="Post back" /></p>
	</form>
</body>
</html>
