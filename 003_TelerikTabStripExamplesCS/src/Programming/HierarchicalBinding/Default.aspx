<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Programming.HierarchicalBinding.DefaultCS" %>
<!DOCTYPE html>
<html>
<head><title>Hierarchical binding</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" DataTextField="Text" DataNavigateUrlField="Url" DataFieldID="ID" DataFieldParentID="ParentID" />
		<p><asp:Label id="Label1" runat="server" /></p>
	</form>
</body>
</html>
