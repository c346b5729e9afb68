<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Programming.XmlDefinition.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>XML definition</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" />
	</form>
</body>
</html>
