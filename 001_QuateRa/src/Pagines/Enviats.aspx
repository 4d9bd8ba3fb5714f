<%@ Page AutoEventWireup="false" Inherits="QuateRa.Enviats" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Missatges enviats</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Bústia" NavigateUrl="~/Pagines/IniciBustia.aspx" />
      <asp:MenuItem Text="Nou missatge" NavigateUrl="~/Pagines/NouMissatge.aspx" />
    </Items>
  </asp:Menu>
  <h1>Missatges enviats</h1>
  <asp:GridView ID="GridViewEnviats" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="Remitent" HeaderText="De" />
      <asp:BoundField DataField="Destinatari" HeaderText="Per a" />
      <asp:BoundField DataField="Assumpte" HeaderText="Assumpte" />
      <asp:BoundField DataField="Cos" HeaderText="Text" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
