<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Functionality.Alignment.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Alignment</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" SelectedIndex="0" Skin="Outlook">
			<Tabs>
				<radts:Tab Text="Home" />
				<radts:Tab Text="Products" />
				<radts:Tab Text="Services" />
				<radts:Tab Text="Contact" />
			</Tabs>
		</radts:RadTabStrip>
		<p>Orientation:
			<asp:RadioButtonList id="Radiobuttonlist1" runat="server" AutoPostBack="true" RepeatDirection="Horizontal" RepeatLayout="Flow">
				<asp:ListItem Selected="True">Horizontal</asp:ListItem>
				<asp:ListItem>Vertical</asp:ListItem>
			</asp:RadioButtonList></p>
		<p>Align:
			<asp:RadioButtonList id="Radiobuttonlist2" runat="server" AutoPostBack="true" RepeatDirection="Horizontal" RepeatLayout="Flow">
				<asp:ListItem Selected="True">Left</asp:ListItem>
				<asp:ListItem>Center</asp:ListItem>
				<asp:ListItem>Right</asp:ListItem>
				<asp:ListItem>Justify</asp:ListItem>
			</asp:RadioButtonList></p>
	</form>
</body>
</html>
