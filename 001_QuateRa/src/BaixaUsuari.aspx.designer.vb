Namespace QuateRa
Partial Public Class BaixaUsuari

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control TextBoxNom.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNom As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxCognoms.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxCognoms As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxAdreca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxAdreca As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxId.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxId As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control LabelPerfil.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelPerfil As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxTelefon.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxTelefon As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control DropDownListPerfils.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents DropDownListPerfils As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control TextBoxEmail.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxMotiuBaixa.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxMotiuBaixa As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxNomUser.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNomUser As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control LabelDataAlta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelDataAlta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control Panel3.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel3 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control DropDownListCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents DropDownListCerca As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control ButtonCercaCamp.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonCercaCamp As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control Panel2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel2 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control ButtonInactiu.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonInactiu As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control GridViewResultatCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewResultatCerca As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control Timer1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer

    '''<summary>
    '''Control ScriptManager1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
End Class
End Namespace
