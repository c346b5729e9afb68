<%@ Control %>
<p>Name: <asp:TextBox id="textName" runat="server" /></p>
<p>Phone: <asp:TextBox id="textPhone" runat="server" /></p>
