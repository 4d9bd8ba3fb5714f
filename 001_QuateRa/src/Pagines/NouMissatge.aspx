<%@ Page AutoEventWireup="false" Inherits="QuateRa.NouMissatge" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Nou missatge</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Bústia" NavigateUrl="~/Pagines/IniciBustia.aspx" />
      <asp:MenuItem Text="Enviats" NavigateUrl="~/Pagines/Enviats.aspx" />
    </Items>
  </asp:Menu>
  <h1>Nou missatge</h1>
  <p>De: <asp:Label ID="LabelDe" runat="server" /> <asp:Label ID="LabelNomDe" runat="server" /></p>
  <p>Per a: <asp:DropDownList ID="DropDownList1" runat="server" AutoPostBack="True">
      <asp:ListItem Text="-- Trieu el destinatari --" Value="" />
    </asp:DropDownList>
    <asp:Label ID="LabelPer" runat="server" /> <asp:Label ID="LabelNomPer" runat="server" /></p>
  <p>Assumpte: <asp:TextBox ID="TextBoxAssumpte" runat="server" MaxLength="50" Columns="60" /></p>
  <p><asp:TextBox ID="TextBoxCos" runat="server" TextMode="MultiLine" Rows="10" Columns="80" /></p>
  <p><asp:Button ID="ButtonEnvia" runat="server" Text="Envia" /></p>
  <p><asp:Label ID="LabelError" runat="server" ForeColor="Red" /></p>
</form>
</body>
</html>
