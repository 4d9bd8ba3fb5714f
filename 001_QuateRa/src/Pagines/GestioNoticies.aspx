<%@ Page AutoEventWireup="false" Inherits="QuateRa.GestioNoticies" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Notícies</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Notícies" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <p>Id: <asp:Label ID="LabelId" runat="server" /></p>
  <p>Títol (enllaç): <asp:TextBox ID="TextBoxEnllac" runat="server" MaxLength="100" Columns="60" /></p>
  <p>Contingut:<br /><asp:TextBox ID="TextBoxDescripcio" runat="server" TextMode="MultiLine" Rows="5" Columns="60" /></p>
  <p>Perfil: <asp:Label ID="LabelPerfil" runat="server" />
    <asp:DropDownList ID="DropDownListPerfils" runat="server" AutoPostBack="True" /></p>
  <p>Data d'alta: <asp:Label ID="LabelAlta" runat="server" /></p>
  <asp:Calendar ID="CalendarDataAlta" runat="server" />
  <p><asp:Button ID="ButtonGravar" runat="server" Text="Grava" />
    <asp:Button ID="ButtonModifica" runat="server" Text="Modifica" />
    <asp:Button ID="ButtonElimina" runat="server" Text="Elimina" /></p>
  <asp:GridView ID="GridViewNoticies" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="TextEnllac" HeaderText="Títol" />
      <asp:BoundField DataField="Perfil" HeaderText="Perfil" />
      <asp:BoundField DataField="DataAlta" HeaderText="Data" DataFormatString="{0:d}" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
