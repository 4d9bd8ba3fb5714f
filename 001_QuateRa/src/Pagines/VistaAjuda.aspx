<%@ Page AutoEventWireup="false" Inherits="QuateRa.VistaAjuda" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Ajuda</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" Value="Inici" />
    </Items>
  </asp:Menu>
  <h1><asp:Image ID="Image1" runat="server" AlternateText="Ajuda" /> Preguntes freqüents</h1>
  <asp:Panel ID="Panel1" runat="server" />
</form>
</body>
</html>
