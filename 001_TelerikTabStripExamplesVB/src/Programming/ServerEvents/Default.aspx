<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Programming.ServerEvents.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Server events</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" AutoPostBack="true">
			<Tabs>
				<radts:Tab Text="Home" />
				<radts:Tab Text="Products" />
				<radts:Tab Text="Support" />
			</Tabs>
		</radts:RadTabStrip>
		<p>Clicked: <asp:Label id="Label1" runat="server" /></p>
	</form>
</body>
</html>
