<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Programming.ClientEvents.DefaultCS" %>
<!DOCTYPE html>
<html>
<head>
	<title>Client-side events</title>
	<script type="text/javascript">
		function Log(name, args) { document.getElementById("log").innerHTML += name + ": " + args.Tab.Text + "<br />"; }
		function OnMouseOver(sender, args) { Log("MouseOver", args); }
		function OnMouseOut(sender, args) { Log("MouseOut", args); }
		function OnSelecting(sender, args) { Log("TabSelecting", args); return !document.getElementById("cancel").checked; }
		function OnSelected(sender, args) { Log("TabSelected", args); }
		function OnUnSelected(sender, args) { Log("TabUnSelected", args); }
	</script>
</head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" SelectedIndex="0" OnClientMouseOver="OnMouseOver" OnClientMouseOut="OnMouseOut"
			OnClientTabSelecting="OnSelecting" OnClientTabSelected="OnSelected" OnClientTabUnSelected="OnUnSelected">
			<Tabs>
				<radts:Tab Text="Home" />
				<radts:Tab Text="Products" />
				<radts:Tab Text="Support" />
			</Tabs>
		</radts:RadTabStrip>
		<p>
			<asp:CheckBox id="MouseOver" runat="server" Text="MouseOver" Checked="True" AutoPostBack="True" />
			<asp:CheckBox id="MouseOut" runat="server" Text="MouseOut" Checked="True" AutoPostBack="True" />
			<asp:CheckBox id="TabSelecting" runat="server" Text="TabSelecting" Checked="True" AutoPostBack="True" />
			<asp:CheckBox id="TabSelected" runat="server" Text="TabSelected" Checked="True" AutoPostBack="True" />
			<asp:CheckBox id="TabUnSelected" runat="server" Text="TabUnSelected" Checked="True" AutoPostBack="True" />
		</p>
		<p><label><input type="checkbox" id="cancel" /> Cancel selecting</label></p>
		<div id="log"></div>
	</form>
</body>
</html>
