<%@ Page AutoEventWireup="false" Inherits="QuateRa.Perfil" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Perfil</title></head>
<body>
<form id="form1" runat="server">
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" Value="Inici" />
      <asp:MenuItem Text="Canvia la contrasenya" NavigateUrl="~/Pagines/CanviContrasenya.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="El meu perfil" /></h1>
  <asp:Panel ID="Panel1" runat="server">
    <p>Id: <asp:TextBox ID="TextBoxId" runat="server" ReadOnly="True" /></p>
    <p>Nom: <asp:TextBox ID="TextBoxNom" runat="server" ReadOnly="True" /></p>
    <p>Cognoms: <asp:TextBox ID="TextBoxCognoms" runat="server" ReadOnly="True" /></p>
    <p>Adreça: <asp:TextBox ID="TextBoxAdreca" runat="server" ReadOnly="True" /></p>
    <p>Telèfon: <asp:TextBox ID="TextBoxTelefon" runat="server" ReadOnly="True" /></p>
    <p>Email: <asp:TextBox ID="TextBoxEmail" runat="server" ReadOnly="True" /></p>
    <p>Nom d'usuari: <asp:TextBox ID="TextBoxNomUser" runat="server" ReadOnly="True" /></p>
    <p>Perfil: <asp:Label ID="LabelPerfil" runat="server" /></p>
    <p>Data d'alta:</p>
    <asp:Calendar ID="CalendarDataAlta" runat="server" />
  </asp:Panel>
</form>
</body>
</html>
