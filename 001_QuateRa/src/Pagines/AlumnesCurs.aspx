<%@ Page AutoEventWireup="false" Inherits="QuateRa.AlumnesCurs" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Alumnes del curs</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
      <asp:MenuItem Text="Alta curs" NavigateUrl="~/Pagines/GestioCursosAdmin.aspx" />
      <asp:MenuItem Text="Baixa curs" NavigateUrl="~/Pagines/baixacursos.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Alumnes del curs" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <asp:Panel ID="Panel2" runat="server">
    <h2>Curs</h2>
    <p>Identificador: <asp:TextBox ID="TextBoxIdCurs" runat="server" />
      Nom: <asp:TextBox ID="TextBoxNomCurs" runat="server" /></p>
    <p>Cerca per
      <asp:DropDownList ID="DropDownListCercaCampCurs" runat="server">
        <asp:ListItem Text="Identificador" Value="Id" />
        <asp:ListItem Text="Nom" Value="Nom" />
      </asp:DropDownList>
      <asp:Button ID="ButtonCercaCurs" runat="server" Text="Cerca curs" /></p>
    <asp:GridView ID="GridViewCursos" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
      <Columns>
        <asp:BoundField DataField="Id" HeaderText="Id" />
        <asp:BoundField DataField="Nom" HeaderText="Nom" />
        <asp:BoundField DataField="Descripcio" HeaderText="Descripció" />
        <asp:BoundField DataField="DataInici" HeaderText="Inici" DataFormatString="{0:d}" />
        <asp:BoundField DataField="DataFi" HeaderText="Final" DataFormatString="{0:d}" />
        <asp:BoundField DataField="TutorPrincipal" HeaderText="Tutor" />
      </Columns>
    </asp:GridView>
  </asp:Panel>
  <asp:Panel ID="Panel1" runat="server">
    <asp:GridView ID="GridViewAlumnesCurs" runat="server" AutoGenerateColumns="False">
      <Columns>
        <asp:BoundField DataField="Alumne" HeaderText="Alumne" />
        <asp:BoundField DataField="Nota" HeaderText="Nota" />
      </Columns>
    </asp:GridView>
    <h2>Alumne</h2>
    <p>Identificador: <asp:TextBox ID="TextBoxIdAlumne" runat="server" />
      Cognoms: <asp:TextBox ID="TextBoxNomAlumne" runat="server" /></p>
    <p>Cerca per
      <asp:DropDownList ID="DropDownListCercaCampAlumne" runat="server">
        <asp:ListItem Text="Identificador" Value="Id" />
        <asp:ListItem Text="Cognoms" Value="Cognoms" />
      </asp:DropDownList>
      <asp:Button ID="ButtonCercaAlumne" runat="server" Text="Cerca alumne" /></p>
    <asp:GridView ID="GridViewAlumnes" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
      <Columns>
        <asp:BoundField DataField="Id" HeaderText="Id" />
        <asp:BoundField DataField="Nom" HeaderText="Nom" />
        <asp:BoundField DataField="Cognoms" HeaderText="Cognoms" />
        <asp:BoundField DataField="Direccio" HeaderText="Adreça" />
        <asp:BoundField DataField="Telefon" HeaderText="Telèfon" />
        <asp:BoundField DataField="Email" HeaderText="Correu" />
        <asp:BoundField DataField="DataAlta" HeaderText="Alta" DataFormatString="{0:d}" />
        <asp:BoundField DataField="Estat" HeaderText="Estat" />
        <asp:BoundField DataField="Perfil" HeaderText="Perfil" />
      </Columns>
    </asp:GridView>
    <p><asp:Button ID="ButtonAfegeix" runat="server" Text="Afegeix al curs" />
      <asp:Button ID="ButtonElimina" runat="server" Text="Treu del curs" /></p>
  </asp:Panel>
</form>
</body>
</html>
