<%@ Page AutoEventWireup="false" Inherits="QuateRa.CanviContrasenya" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Canvi de contrasenya</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Enabled="False" Interval="5000" />
  <h1>Canvi de contrasenya</h1>
  <asp:Panel ID="Panel1" runat="server">
    <p>Contrasenya actual: <asp:TextBox ID="TextBoxAntiga" runat="server" TextMode="Password" MaxLength="10" /></p>
    <p>Contrasenya nova: <asp:TextBox ID="TextBoxNova" runat="server" TextMode="Password" MaxLength="10" /></p>
    <p>Repetiu la contrasenya nova: <asp:TextBox ID="TextBoxReNova" runat="server" TextMode="Password" MaxLength="10" /></p>
    <p><asp:Button ID="ButtonCanvia" runat="server" Text="Canvia" />
       <asp:Button ID="ButtonTornar" runat="server" Text="Torna" /></p>
  </asp:Panel>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
</form>
</body>
</html>
