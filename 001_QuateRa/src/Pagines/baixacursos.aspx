<%@ Page AutoEventWireup="false" Inherits="QuateRa.BaixaCursos" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Baixa de curs</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
      <asp:MenuItem Text="Alta curs" NavigateUrl="~/Pagines/GestioCursosAdmin.aspx" />
      <asp:MenuItem Text="Alumnes del curs" NavigateUrl="~/Pagines/AlumnesCurs.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Baixa de curs" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <p>Cerca per
    <asp:DropDownList ID="DropDownListCerca" runat="server">
      <asp:ListItem Text="Identificador" Value="Id" />
      <asp:ListItem Text="Nom" Value="Nom" />
    </asp:DropDownList>
    <asp:TextBox ID="TextBoxCerca" runat="server" />
    <asp:Button ID="ButtonCercaCamp" runat="server" Text="Cerca" />
  </p>
  <asp:GridView ID="GridViewResultatCerca" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
    <Columns>
      <asp:BoundField DataField="Id" HeaderText="Id" />
      <asp:BoundField DataField="Nom" HeaderText="Nom" />
      <asp:BoundField DataField="Descripcio" HeaderText="Descripció" />
      <asp:BoundField DataField="DataInici" HeaderText="Inici" DataFormatString="{0:d}" />
      <asp:BoundField DataField="DataFi" HeaderText="Final" DataFormatString="{0:d}" />
      <asp:BoundField DataField="TutorPrincipal" HeaderText="Tutor" />
    </Columns>
  </asp:GridView>
  <asp:Panel ID="Panel1" runat="server">
    <p>Identificador: <asp:TextBox ID="TextBoxIdCurs" runat="server" /></p>
    <p>Nom: <asp:TextBox ID="TextBoxNomCurs" runat="server" /></p>
    <p>Descripció: <asp:TextBox ID="TextBoxDescCurs" runat="server" /></p>
    <p>Tutor: <asp:TextBox ID="TextBoxTutor" runat="server" /></p>
    <p>Data d'inici: <asp:TextBox ID="TextBoxDatInici" runat="server" /></p>
    <p>Data de final: <asp:TextBox ID="TextBoxDatFinal" runat="server" /></p>
    <p><asp:Button ID="ButtonElimina" runat="server" Text="Elimina" /></p>
  </asp:Panel>
</form>
</body>
</html>
