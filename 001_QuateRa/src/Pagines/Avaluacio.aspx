<%@ Page AutoEventWireup="false" Inherits="QuateRa.Avaluacio" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Avaluació</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAlumne.aspx" />
      <asp:MenuItem Text="Els meus cursos" NavigateUrl="~/Pagines/VistaCurs.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Avaluació" /></h1>
  <p>Alumne: <asp:Label ID="LabelIdAlumne" runat="server" /> <asp:Label ID="LabelNomAlumne" runat="server" /></p>
  <p>Curs: <asp:DropDownList ID="DropDownListCursos" runat="server" AutoPostBack="True" /> <asp:Label ID="LabelCurs" runat="server" /></p>
  <asp:Panel ID="Panel1" runat="server">
    <p>Nota del curs: <asp:Label ID="LabelNota" runat="server" /></p>
  </asp:Panel>
  <asp:Panel ID="Panel2" runat="server">
    <asp:GridView ID="GridViewTestRealitzats" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True" PageSize="10" Caption="Tests realitzats">
      <Columns>
        <asp:BoundField DataField="Test" HeaderText="Test" />
        <asp:BoundField DataField="Curs" HeaderText="Curs" />
        <asp:BoundField DataField="Alumne" HeaderText="Alumne" />
        <asp:BoundField DataField="Realitzat" HeaderText="Data" DataFormatString="{0:d}" />
        <asp:BoundField DataField="Puntuacio" HeaderText="Puntuació" />
      </Columns>
    </asp:GridView>
    <p>Respostes escollides del test <asp:Label ID="LabelIdTest" runat="server" /></p>
    <asp:GridView ID="GridViewRespostesEscollides" runat="server" AutoGenerateColumns="False">
      <Columns>
        <asp:BoundField DataField="Resposta" HeaderText="Resposta" />
        <asp:BoundField DataField="Text" HeaderText="Text" />
        <asp:BoundField DataField="Correcte" HeaderText="Correcta" />
        <asp:BoundField DataField="PuntsPerResposta" HeaderText="Punts" />
      </Columns>
    </asp:GridView>
  </asp:Panel>
</form>
</body>
</html>
