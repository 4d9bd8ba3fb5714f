<%@ Page AutoEventWireup="false" Inherits="QuateRa.VistaAlumne" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Alumne</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Enabled="False" Interval="5000" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciTutor.aspx" />
      <asp:MenuItem Text="Alumnes" NavigateUrl="~/Pagines/GestioAlumnes.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Alumne del curs" /></h1>
  <asp:Panel ID="Panel1" runat="server">
    <p>Curs: <asp:Label ID="LabelCurs" runat="server" /></p>
    <p>Alumne: <asp:Label ID="LabelIdAlumne" runat="server" /> <asp:Label ID="LabelNomAlumne" runat="server" /></p>
    <p>Nota del curs: <asp:Label ID="LabelNota" runat="server" /></p>
    <p>Nova nota: <asp:DropDownList ID="DropDownListNota" runat="server">
        <asp:ListItem Text="Suspès" Value="Suspès" />
        <asp:ListItem Text="Aprovat" Value="Aprovat" />
        <asp:ListItem Text="Notable" Value="Notable" />
        <asp:ListItem Text="Excel·lent" Value="Excel·lent" />
        <asp:ListItem Text="Matrícula" Value="Matrícula" />
      </asp:DropDownList>
      <asp:Button ID="ButtonAssigna" runat="server" Text="Assigna la nota" /></p>
    <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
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
