<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Appearance.Vertical.DefaultCS" %>
<!DOCTYPE html>
<html>
<head><title>Vertical skins</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" SelectedIndex="0" Orientation="VerticalLeftToRight" Skin="VerticalSimple">
			<Tabs>
				<radts:Tab Text="Home" />
				<radts:Tab Text="Products" />
				<radts:Tab Text="Services" />
				<radts:Tab Text="Contact" />
			</Tabs>
		</radts:RadTabStrip>
		<asp:RadioButtonList id="RadioButtonList1" runat="server" AutoPostBack="true" DataTextField="Name" DataValueField="Name" />
	</form>
</body>
</html>
