<%@ Page AutoEventWireup="false" Inherits="QuateRa.ContingutCurs" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Continguts del curs</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Enabled="False" Interval="5000" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciTutor.aspx" />
      <asp:MenuItem Text="Continguts del curs" NavigateUrl="~/Pagines/ContingutCurs.aspx" />
      <asp:MenuItem Text="Recursos del curs" NavigateUrl="~/Pagines/RecursosCurs.aspx" />
      <asp:MenuItem Text="Tests del curs" NavigateUrl="~/Pagines/Test.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Continguts del curs" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <asp:Panel ID="Panel1" runat="server">
    <p>Curs: <asp:TextBox ID="TextBoxIdCurs" runat="server" MaxLength="15" />
      <asp:TextBox ID="TextBoxNomCurs" runat="server" MaxLength="30" /></p>
    <asp:GridView ID="GridViewCursos" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True" PageSize="10" Caption="Els meus cursos">
      <Columns>
        <asp:BoundField DataField="Id" HeaderText="Id" />
        <asp:BoundField DataField="Nom" HeaderText="Nom" />
        <asp:BoundField DataField="Descripcio" HeaderText="Descripció" />
        <asp:BoundField DataField="DataInici" HeaderText="Inici" DataFormatString="{0:d}" />
        <asp:BoundField DataField="DataFi" HeaderText="Fi" DataFormatString="{0:d}" />
        <asp:BoundField DataField="TutorPrincipal" HeaderText="Tutor" />
      </Columns>
    </asp:GridView>
    <br />
    <asp:GridView ID="GridViewLlistaContinguts" runat="server" AutoGenerateColumns="False" PageSize="10">
      <Columns>
        <asp:BoundField DataField="Contingut" HeaderText="Id" />
        <asp:BoundField DataField="Nom" HeaderText="Nom" />
        <asp:BoundField DataField="Descripcio" HeaderText="Descripció" />
        <asp:BoundField DataField="Tipus" HeaderText="Tipus" />
        <asp:BoundField DataField="Ruta" HeaderText="Ruta" />
      </Columns>
    </asp:GridView>
  </asp:Panel>
  <h2>Contingut</h2>
  <p>Id: <asp:TextBox ID="TextBoxIdContingut" runat="server" /></p>
  <p>Nom: <asp:TextBox ID="TextBoxNomNou" runat="server" MaxLength="50" /></p>
  <p>Descripció: <asp:TextBox ID="TextBoxDescNou" runat="server" MaxLength="50" /></p>
  <p>Tipus: <asp:TextBox ID="TextBoxTipusNou" runat="server" MaxLength="10" /></p>
  <p>Cerca per: <asp:DropDownList ID="DropDownListCerca" runat="server">
      <asp:ListItem Text="Id" Value="Id" />
      <asp:ListItem Text="Nom" Value="Nom" />
    </asp:DropDownList>
    <asp:Button ID="ButtonCerca" runat="server" Text="Cerca" />
    <asp:Button ID="ButtonAfegir" runat="server" Text="Afegeix al curs" />
    <asp:Button ID="ButtonEliminar" runat="server" Text="Treu del curs" /></p>
  <asp:GridView ID="GridViewContinguts" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True" PageSize="10">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="Nom" HeaderText="Nom" />
      <asp:BoundField DataField="Descripcio" HeaderText="Descripció" />
      <asp:BoundField DataField="Tipus" HeaderText="Tipus" />
      <asp:BoundField DataField="Ruta" HeaderText="Ruta" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
