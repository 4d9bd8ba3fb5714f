<%@ Page AutoEventWireup="false" Inherits="QuateRa.VistaCalendari" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Calendari</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" Value="Inici" />
    </Items>
  </asp:Menu>
  <h1>Calendari</h1>
  <asp:Panel ID="Panel1" runat="server">
    <asp:Calendar ID="Calendar1" runat="server" />
    <br />
    <asp:GridView ID="GridViewCalendari" runat="server" AutoGenerateColumns="True" PageSize="10" Caption="Esdeveniments del mes" />
  </asp:Panel>
</form>
</body>
</html>
