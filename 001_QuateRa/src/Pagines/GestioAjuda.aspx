<%@ Page AutoEventWireup="false" Inherits="QuateRa.GestioAjuda" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Preguntes freqüents</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
      <asp:MenuItem Text="Ajuda" NavigateUrl="~/Pagines/VistaAjuda.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Preguntes freqüents" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <p>Id: <asp:Label ID="LabelId" runat="server" /></p>
  <p>Pregunta:<br /><asp:TextBox ID="TextBoxPregunta" runat="server" TextMode="MultiLine" Rows="3" Columns="60" /></p>
  <p>Resposta:<br /><asp:TextBox ID="TextBoxResposta" runat="server" TextMode="MultiLine" Rows="5" Columns="60" /></p>
  <p><asp:Button ID="ButtonGrava" runat="server" Text="Grava" />
    <asp:Button ID="ButtonModifica" runat="server" Text="Modifica" />
    <asp:Button ID="ButtonElimina" runat="server" Text="Elimina" /></p>
  <asp:GridView ID="GridViewAjuda" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="Pregunta" HeaderText="Pregunta" />
      <asp:BoundField DataField="Resposta" HeaderText="Resposta" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
