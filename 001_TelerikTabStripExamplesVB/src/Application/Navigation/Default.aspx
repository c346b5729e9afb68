<%@ Page AutoEventWireup="false" ValidateRequest="false" Inherits="Telerik.TabStripExamplesVB.Application.Navigation.DefaultVB" %>
<!DOCTYPE html>
<html>
<head><title>Navigation</title></head>
<body>
	<form id="form1" runat="server">
		<radts:RadTabStrip id="RadTabStrip1" runat="server">
			<Tabs>
				<radts:Tab Text="Home" NavigateUrl="Default.aspx" />
				<radts:Tab Text="Products" NavigateUrl="Default.aspx?page=products">
					<Tabs>
						<radts:Tab Text="Software" NavigateUrl="Default.aspx?page=software" />
						<radts:Tab Text="Hardware" NavigateUrl="Default.aspx?page=hardware" />
					</Tabs>
				</radts:Tab>
				<radts:Tab Text="Contact" NavigateUrl="Default.aspx?page=contact" />
			</Tabs>
		</radts:RadTabStrip>
		<p><asp:Label id="PageContent" runat="server" /></p>
	</form>
</body>
</html>
