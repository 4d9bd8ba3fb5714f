<%@ Page AutoEventWireup="false" Inherits="QuateRa.Login" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Entrada</title></head>
<body>
<form id="form1" runat="server">
  <h1>QuateRa</h1>
  <p>Usuari: <asp:TextBox ID="TextBoxUsuari" runat="server" MaxLength="9" /></p>
  <p>Contrasenya: <asp:TextBox ID="TextBoxContrasenya" runat="server" TextMode="Password" MaxLength="10" /></p>
  <p><asp:Button ID="ButtonEntra" runat="server" Text="Entra" /></p>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" /></p>
</form>
</body>
</html>
