<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Functionality.Validation.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Validation</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" CausesValidation="true" SelectedIndex="0">
			<Tabs>
				<radts:Tab Text="Name" />
				<radts:Tab Text="E-mail" />
				<radts:Tab Text="Done" />
			</Tabs>
		</radts:RadTabStrip>
		<p>
			Name: <asp:TextBox id="TextBox1" runat="server" />
			<asp:RequiredFieldValidator id="Requiredfieldvalidator1" runat="server" ControlToValidate="TextBox1" ErrorMessage="Enter your name." />
		</p>
		<p>
			E-mail: <asp:TextBox id="Textbox2" runat="server" />
			<asp:RequiredFieldValidator id="Requiredfieldvalidator2" runat="server" ControlToValidate="Textbox2" ErrorMessage="Enter your e-mail address." Display="Dynamic" />
			<asp:RegularExpressionValidator id="RegularExpressionValidator1" runat="server" ControlToValidate="Textbox2" ErrorMessage="Enter a valid e-mail address." ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" Display="Dynamic" />
		</p>
	</form>
</body>
</html>
