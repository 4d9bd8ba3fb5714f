<%@ Page AutoEventWireup="false" Inherits="QuateRa.GestioContingutsCurs" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>QuateRa - Continguts i recursos</title></head>
<body>
<form id="form1" runat="server">
  <asp:ScriptManager ID="ScriptManager1" runat="server" />
  <asp:Timer ID="Timer1" runat="server" Interval="5000" Enabled="False" />
  <asp:Menu ID="Menu1" runat="server" Orientation="Horizontal">
    <Items>
      <asp:MenuItem Text="Inici administrador" NavigateUrl="~/Pagines/IniciAdmin.aspx" />
      <asp:MenuItem Text="Inici tutor" NavigateUrl="~/Pagines/IniciTutor.aspx" />
    </Items>
  </asp:Menu>
  <h1><asp:Label ID="Label2" runat="server" Text="Continguts i recursos dels cursos" /></h1>
  <p><asp:Label ID="LabelInfo" runat="server" ForeColor="Red" Visible="False" /></p>
  <p><asp:RadioButton ID="RadioButtonContingut" runat="server" GroupName="Cataleg" Text="Continguts" Checked="True" AutoPostBack="True" />
    <asp:RadioButton ID="RadioButtonRecurs" runat="server" GroupName="Cataleg" Text="Recursos" AutoPostBack="True" /></p>
  <p>Id: <asp:Label ID="LabelId" runat="server" /></p>
  <p>Nom: <asp:TextBox ID="TextBoxNom" runat="server" MaxLength="50" /></p>
  <p>Descripció: <asp:TextBox ID="TextBoxDescripcio" runat="server" MaxLength="50" /></p>
  <p>Tipus (extensió): <asp:TextBox ID="TextBoxTipus" runat="server" MaxLength="10" /></p>
  <p><asp:Button ID="ButtonGrava" runat="server" Text="Grava" />
    <asp:Button ID="ButtonModifica" runat="server" Text="Modifica" />
    <asp:Button ID="ButtonElimina" runat="server" Text="Elimina" /></p>
  <asp:GridView ID="GridViewContinguts" runat="server" AutoGenerateColumns="False" AutoGenerateSelectButton="True">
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
