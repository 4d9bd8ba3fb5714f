<%@ Page AutoEventWireup="false" Inherits="QuateRa.IniciBustia" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Bústia</title></head>
<body>
<form id="form1" runat="server">
  <h1>Bústia</h1>
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Nou missatge" NavigateUrl="~/Pagines/NouMissatge.aspx" />
      <asp:MenuItem Text="Enviats" NavigateUrl="~/Pagines/Enviats.aspx" />
    </Items>
  </asp:Menu>
  <asp:GridView ID="GridViewRebuts" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="Nom" HeaderText="De" />
      <asp:BoundField DataField="Assumpte" HeaderText="Assumpte" />
      <asp:BoundField DataField="esNou" HeaderText="Nou" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
