<%@ Control %>
<p>Company: <asp:TextBox id="textCompany" runat="server" /></p>
<p>Department: <asp:TextBox id="textDepartment" runat="server" /></p>
