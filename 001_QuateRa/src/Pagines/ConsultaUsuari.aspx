<%@ Page AutoEventWireup="false" Inherits="QuateRa.ConsultaUsuari" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Consulta d'usuari</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
      <asp:MenuItem Text="Consulta usuari" NavigateUrl="~/Pagines/ConsultaUsuari.aspx" />
      <asp:MenuItem Text="Modifica usuari" NavigateUrl="~/Pagines/ModificaUsuari.aspx" />
      <asp:MenuItem Text="Baixa usuari" NavigateUrl="~/Pagines/BaixaUsuari.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Consulta d'usuari" /></h1>
  <asp:Panel ID="Panel1" runat="server">
    <p>Id: <asp:TextBox ID="TextBoxId" runat="server" MaxLength="9" /></p>
    <p>Nom: <asp:TextBox ID="TextBoxNom" runat="server" MaxLength="30" /></p>
    <p>Cognoms: <asp:TextBox ID="TextBoxCognoms" runat="server" MaxLength="50" /></p>
    <p>Adreça: <asp:TextBox ID="TextBoxAdreca" runat="server" MaxLength="50" /></p>
    <p>Telèfon: <asp:TextBox ID="TextBoxTelefon" runat="server" MaxLength="9" /></p>
    <p>Email: <asp:TextBox ID="TextBoxEmail" runat="server" MaxLength="20" /></p>
    <p>Motiu de la baixa: <asp:TextBox ID="TextBoxMotiuBaixa" runat="server" MaxLength="30" /></p>
    <p>Nom d'usuari: <asp:TextBox ID="TextBoxNomUser" runat="server" MaxLength="9" /></p>
    <p>Perfil: <asp:Label ID="LabelPerfil" runat="server" /> <asp:DropDownList ID="DropDownListPerfils" runat="server" /></p>
  </asp:Panel>
  <asp:Panel ID="Panel3" runat="server">
    <p>Cerca per: <asp:DropDownList ID="DropDownListCerca" runat="server">
        <asp:ListItem Text="Id" Value="Id" />
        <asp:ListItem Text="Cognoms" Value="Cognoms" />
      </asp:DropDownList>
      <asp:Button ID="ButtonCercaCamp" runat="server" Text="Cerca" /></p>
  </asp:Panel>
  <asp:Panel ID="Panel2" runat="server">
    <asp:GridView ID="GridViewResultatCerca" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
      <Columns>
        <asp:BoundField DataField="Id" HeaderText="Id" />
        <asp:BoundField DataField="Nom" HeaderText="Nom" />
        <asp:BoundField DataField="Cognoms" HeaderText="Cognoms" />
        <asp:BoundField DataField="Perfil" HeaderText="Perfil" />
        <asp:BoundField DataField="Estat" HeaderText="Estat" />
      </Columns>
    </asp:GridView>
  </asp:Panel>
</form>
</body>
</html>
