<%@ Page AutoEventWireup="false" Inherits="QuateRa.VistaCurs" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Els meus cursos</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAlumne.aspx" />
      <asp:MenuItem Text="Avaluació" NavigateUrl="~/Pagines/Avaluacio.aspx" />
      <asp:MenuItem Text="Calendari" NavigateUrl="~/Pagines/VistaCalendari.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Els meus cursos" /></h1>
  <p>Curs: <asp:DropDownList ID="DropDownListCursos" runat="server" AutoPostBack="True" /></p>
  <asp:Panel ID="Panel1" runat="server">
    <p>Tutor: <asp:Label ID="LabelTutor" runat="server" /></p>
    <asp:Panel ID="PanelContinguts" runat="server">
      <h2><asp:Label ID="Label4" runat="server" Text="Continguts" /></h2>
      <asp:Menu ID="MenuContinguts" runat="server" />
    </asp:Panel>
    <asp:Panel ID="PanelRecursos" runat="server">
      <h2><asp:Label ID="Label3" runat="server" Text="Recursos" /></h2>
      <asp:Menu ID="MenuRecursos" runat="server" />
    </asp:Panel>
    <asp:Panel ID="PanelTest" runat="server">
      <h2><asp:Label ID="Label5" runat="server" Text="Tests" /></h2>
      <asp:Menu ID="MenuTest" runat="server" />
    </asp:Panel>
    <br />
    <asp:GridView ID="GridViewTestRealitzats" runat="server" AutoGenerateColumns="False" PageSize="10" Caption="Tests realitzats">
      <Columns>
        <asp:BoundField DataField="Test" HeaderText="Test" />
        <asp:BoundField DataField="Curs" HeaderText="Curs" />
        <asp:BoundField DataField="Alumne" HeaderText="Alumne" />
        <asp:BoundField DataField="Realitzat" HeaderText="Data" DataFormatString="{0:d}" />
        <asp:BoundField DataField="Puntuacio" HeaderText="Puntuació" />
      </Columns>
    </asp:GridView>
  </asp:Panel>
</form>
</body>
</html>
