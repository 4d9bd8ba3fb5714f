<%@ Page AutoEventWireup="false" Inherits="QuateRa.GestioAlumnes" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Alumnes dels cursos</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciTutor.aspx" />
      <asp:MenuItem Text="Calendari" NavigateUrl="~/Pagines/VistaCalendari.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Alumnes dels meus cursos" /></h1>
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
    <asp:GridView ID="GridViewLlistaAlumnes" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True" PageSize="10">
      <Columns>
        <asp:BoundField DataField="Alumne" HeaderText="Alumne" />
        <asp:BoundField DataField="Curs" HeaderText="Curs" />
        <asp:BoundField DataField="Nota" HeaderText="Nota" />
        <asp:BoundField DataField="Id" HeaderText="Id" />
      </Columns>
    </asp:GridView>
  </asp:Panel>
</form>
</body>
</html>
