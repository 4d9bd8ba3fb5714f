<%@ Page AutoEventWireup="false" Inherits="QuateRa.IniciAdmin" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Inici administrador</title></head>
<body>
<form id="form1" runat="server">
  <h1>Inici administrador</h1>
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Consulta usuari" NavigateUrl="~/Pagines/ConsultaUsuari.aspx" />
      <asp:MenuItem Text="Modifica usuari" NavigateUrl="~/Pagines/ModificaUsuari.aspx" />
      <asp:MenuItem Text="Baixa usuari" NavigateUrl="~/Pagines/BaixaUsuari.aspx" />
      <asp:MenuItem Text="Alta curs" NavigateUrl="~/Pagines/GestioCursosAdmin.aspx" />
      <asp:MenuItem Text="Baixa curs" NavigateUrl="~/Pagines/baixacursos.aspx" />
      <asp:MenuItem Text="Alumnes del curs" NavigateUrl="~/Pagines/AlumnesCurs.aspx" />
      <asp:MenuItem Text="Notícies" NavigateUrl="~/Pagines/GestioNoticies.aspx" />
      <asp:MenuItem Text="Calendari" NavigateUrl="~/Pagines/GestioCalendari.aspx" />
      <asp:MenuItem Text="Preguntes freqüents" NavigateUrl="~/Pagines/GestioAjuda.aspx" />
      <asp:MenuItem Text="Continguts i recursos" NavigateUrl="~/Pagines/GestioContingutsCurs.aspx" />
      <asp:MenuItem Text="Perfil" NavigateUrl="~/Pagines/Perfil.aspx" />
      <asp:MenuItem Text="Bústia" NavigateUrl="~/Pagines/IniciBustia.aspx" />
      <asp:MenuItem Text="Ajuda" NavigateUrl="~/Pagines/VistaAjuda.aspx" />
    </Items>
  </asp:Menu>
  <asp:GridView ID="GridViewNoticies" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="TextEnllac" HeaderText="Notícia" />
      <asp:BoundField DataField="DataAlta" HeaderText="Data" DataFormatString="{0:d}" />
    </Columns>
  </asp:GridView>
</form>
</body>
</html>
