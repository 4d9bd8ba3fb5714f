<%@ Page AutoEventWireup="false" Inherits="QuateRa.VistaMissatge" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Missatge</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Respon" Value="Respón" />
      <asp:MenuItem Text="Bústia" Value="Bustia" />
    </Items>
  </asp:Menu>
  <p>De: <asp:Label ID="LabelDe" runat="server" /></p>
  <p>Enviat: <asp:Label ID="LabelEnviat" runat="server" /></p>
  <p>Assumpte: <asp:Label ID="LabelAssumpte" runat="server" /></p>
  <p><asp:TextBox ID="TextBoxCos" runat="server" TextMode="MultiLine" ReadOnly="True" Rows="10" Columns="80" /></p>
  <p><asp:CheckBox ID="CheckBox1" runat="server" Text="Mostra l'historial" AutoPostBack="True" /></p>
  <asp:Table ID="TableHistorial" runat="server" Visible="False" GridLines="Both">
    <asp:TableRow>
      <asp:TableCell ID="Accio" Text="Acció" />
      <asp:TableCell ID="Data" Text="Data" />
      <asp:TableCell ID="Usuari" Text="Usuari" />
    </asp:TableRow>
  </asp:Table>
</form>
</body>
</html>
