<%@ Page AutoEventWireup="false" Inherits="QuateRa.GestioCursosAdmin" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Alta de curs</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
      <asp:MenuItem Text="Baixa curs" NavigateUrl="~/Pagines/baixacursos.aspx" />
      <asp:MenuItem Text="Alumnes del curs" NavigateUrl="~/Pagines/AlumnesCurs.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Alta de curs" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <asp:Panel ID="Panel1" runat="server">
    <p>Identificador: <asp:TextBox ID="TextBoxIdCurs" runat="server" /></p>
    <p>Nom: <asp:TextBox ID="TextBoxNomCurs" runat="server" /></p>
    <p>Descripció: <asp:TextBox ID="TextBoxDescCurs" runat="server" /></p>
    <p>Tutor: <asp:Label ID="LabelTutor" runat="server" /> (<asp:Label ID="LabelIdTutor" runat="server" />)</p>
    <asp:GridView ID="GridViewTutors" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
      <Columns>
        <asp:BoundField DataField="Id" HeaderText="Id" />
        <asp:BoundField DataField="Nom" HeaderText="Nom" />
        <asp:BoundField DataField="Cognoms" HeaderText="Cognoms" />
        <asp:BoundField DataField="Email" HeaderText="Correu" />
      </Columns>
    </asp:GridView>
    <p>Data d'inici: <asp:Label ID="LabelDataInici" runat="server" /></p>
    <asp:Calendar ID="CalendarDataIniciCurs" runat="server" />
    <p>Data de final: <asp:Label ID="LabelDataFi" runat="server" /></p>
    <asp:Calendar ID="CalendarDataFi" runat="server" />
    <p><asp:Button ID="ButtonGravar" runat="server" Text="Grava" /></p>
  </asp:Panel>
</form>
</body>
</html>
