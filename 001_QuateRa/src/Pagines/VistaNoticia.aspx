<%@ Page AutoEventWireup="false" Inherits="QuateRa.VistaNoticia" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Notícia</title></head>
<body>
<form id="form1" runat="server">
  <h1><asp:Label ID="LabelTitol" runat="server" /></h1>
  <p><asp:TextBox ID="TextBoxNoticia" runat="server" TextMode="MultiLine" ReadOnly="True" Rows="10" Columns="80" /></p>
  <p><asp:Button ID="ButtonTornar" runat="server" Text="Torna" /></p>
</form>
</body>
</html>
