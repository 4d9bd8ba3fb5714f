<%@ Page AutoEventWireup="false" Inherits="QuateRa.IniciAlumne" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Inici alumne</title></head>
<body>
<form id="form1" runat="server">
  <h1>Inici alumne</h1>
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Els meus cursos" NavigateUrl="~/Pagines/VistaCurs.aspx" />
      <asp:MenuItem Text="Avaluació" NavigateUrl="~/Pagines/Avaluacio.aspx" />
      <asp:MenuItem Text="Calendari" NavigateUrl="~/Pagines/VistaCalendari.aspx" />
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
