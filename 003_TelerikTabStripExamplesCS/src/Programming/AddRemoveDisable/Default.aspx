<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Programming.AddRemoveDisable.DefaultCS" %>
<!DOCTYPE html>
<html>
<head><title>Add, remove and disable tabs</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" />
		<p><asp:Button id="Button1" runat="server" Text="Add a child tab" /></p>
		<radts:RadTabStrip id="RadTabStrip2" runat="server" />
		<p><asp:Button id="Button2" runat="server" Text="Remove the selected tab" /> <asp:Button id="Button4" runat="server" Text="Reset" /></p>
		<radts:RadTabStrip id="RadTabStrip3" runat="server" />
		<p><asp:Button id="Button3" runat="server" Text="Disable the selected tab" /> <asp:Button id="Button5" runat="server" Text="Reset" /></p>
	</form>
</body>
</html>
