<%@ Page AutoEventWireup="false" Inherits="Telerik.TabStripExamplesVB.Application.DynamicControls.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Dynamic controls</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server" MultiPageID="RadMultiPage1" SelectedIndex="0">
			<Tabs>
				<radts:Tab Text="All buildings" />
			</Tabs>
		</radts:RadTabStrip>
		<radts:RadMultiPage id="RadMultiPage1" runat="server" SelectedIndex="0">
			<radts:PageView id="PageView1" runat="server">
				<asp:Repeater id="BuildingSummary" runat="server" />
			</radts:PageView>
		</radts:RadMultiPage>
		<p><asp:Label id="PageContent" runat="server" /></p>
	</form>
</body>
</html>
