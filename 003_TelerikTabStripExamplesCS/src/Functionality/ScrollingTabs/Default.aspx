<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Functionality.ScrollingTabs.DefaultCS" %>
<!DOCTYPE html>
<html>
<head><title>Scrolling tabs</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" SelectedIndex="0" Width="300px">
			<Tabs>
				<radts:Tab Text="Tab 1" />
				<radts:Tab Text="Tab 2" />
				<radts:Tab Text="Tab 3" />
				<radts:Tab Text="Tab 4" />
				<radts:Tab Text="Tab 5" />
				<radts:Tab Text="Tab 6" />
				<radts:Tab Text="Tab 7" />
				<radts:Tab Text="Tab 8" />
				<radts:Tab Text="Tab 9" />
				<radts:Tab Text="Tab 10" />
				<radts:Tab Text="Tab 11" />
				<radts:Tab Text="Tab 12" />
			</Tabs>
		</radts:RadTabStrip>
		<p>Scroll buttons:
			<asp:DropDownList id="ButtonsPosition" runat="server" AutoPostBack="true">
				<asp:ListItem>Left</asp:ListItem>
				<asp:ListItem>Middle</asp:ListItem>
				<asp:ListItem Selected="True">Right</asp:ListItem>
			</asp:DropDownList>
			<asp:CheckBox id="PerTabScrollingCheckBox" runat="server" AutoPostBack="true" Text="Scroll one tab a click" /></p>
	</form>
</body>
</html>
