<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesCS.Programming.ClientSideAPI.DefaultCS" %>
<!DOCTYPE html>
<html>
<head>
	<title>Client-side API</title>
	<script type="text/javascript">
		function SelectTab()
		{
			var tab = window["RadTabStrip1"].Tabs[document.getElementById("index").value];
			if (tab)
				tab.Select();
		}
		function SetEnabled(enabled)
		{
			var tab = window["RadTabStrip1"].SelectedTab;
			if (tab)
				enabled ? tab.Enable() : tab.Disable();
		}
		function ShowText()
		{
			var tab = window["RadTabStrip1"].SelectedTab;
			document.getElementById("text").innerHTML = tab ? tab.Text : "";
		}
	</script>
</head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" SelectedIndex="0">
			<Tabs>
				<radts:Tab Text="Home" />
				<radts:Tab Text="Products" />
				<radts:Tab Text="Support" />
			</Tabs>
		</radts:RadTabStrip>
		<p>
			<input type="text" id="index" value="1" size="2" />
			<input type="button" value="Select tab by index" onclick="SelectTab()" />
			<input type="button" value="Disable selected tab" onclick="SetEnabled(false)" />
			<input type="button" value="Enable selected tab" onclick="SetEnabled(true)" />
			<input type="button" value="Show selected tab's text" onclick="ShowText()" />
			<span id="text"></span>
		</p>
	</form>
</body>
</html>
