<%@ Page AutoEventWireup="false" Inherits="QuateRa.GestioCalendari" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Calendari</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Esdeveniments del calendari" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <p>Id: <asp:Label ID="LabelId" runat="server" /></p>
  <p>Descripció: <asp:TextBox ID="TextBoxDescripcio" runat="server" MaxLength="50" /></p>
  <p>Curs: <asp:Label ID="LabelCurs" runat="server" />
    <asp:DropDownList ID="DropDownListCursos" runat="server" AutoPostBack="True" /></p>
  <p>Data: <asp:Label ID="LabelData" runat="server" /></p>
  <asp:Calendar ID="CalendarAlta" runat="server" />
  <p><asp:Button ID="ButtonGrava" runat="server" Text="Grava" />
    <asp:Button ID="ButtonModifica" runat="server" Text="Modifica" />
    <asp:Button ID="ButtonElimina" runat="server" Text="Elimina" /></p>
  <asp:GridView ID="GridViewEvents" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="IdEvent" HeaderText="Id" />
      <asp:BoundField DataField="Descripcio" HeaderText="Descripció" />
      <asp:BoundField DataField="Data" HeaderText="Data" DataFormatString="{0:d}" />
      <asp:BoundField DataField="Curs" HeaderText="Curs" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
