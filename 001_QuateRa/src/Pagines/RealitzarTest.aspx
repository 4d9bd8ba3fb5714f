<%@ Page AutoEventWireup="false" Inherits="QuateRa.RealitzarTest" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Test</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAlumne.aspx" />
      <asp:MenuItem Text="Els meus cursos" NavigateUrl="~/Pagines/VistaCurs.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Test" /></h1>
  <p><asp:Label ID="LabelTest" runat="server" /></p>
  <asp:PlaceHolder ID="PlaceHolderContingut" runat="server" />
  <p><asp:Button ID="ButtonEnviar" runat="server" Text="Envia" /></p>
</form>
</body>
</html>
