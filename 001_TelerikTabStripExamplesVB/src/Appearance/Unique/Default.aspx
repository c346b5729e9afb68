<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Appearance.Unique.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Unique tabs</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" SelectedIndex="0" Skin="DifferentTabs">
			<Tabs>
				<radts:Tab Text="Home" />
				<radts:Tab Text="Products" />
				<radts:Tab Text="Services" />
				<radts:Tab Text="Contact" />
			</Tabs>
		</radts:RadTabStrip>
	</form>
</body>
</html>
