<%@ Page AutoEventWireup="false" Inherits="QuateRa.IniciTutor" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Inici tutor</title></head>
<body>
<form id="form1" runat="server">
  <h1>Inici tutor</h1>
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Alumnes" NavigateUrl="~/Pagines/GestioAlumnes.aspx" />
      <asp:MenuItem Text="Continguts del curs" NavigateUrl="~/Pagines/ContingutCurs.aspx" />
      <asp:MenuItem Text="Recursos del curs" NavigateUrl="~/Pagines/RecursosCurs.aspx" />
      <asp:MenuItem Text="Tests del curs" NavigateUrl="~/Pagines/Test.aspx" />
      <asp:MenuItem Text="Continguts i recursos" NavigateUrl="~/Pagines/GestioContingutsCurs.aspx" />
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
