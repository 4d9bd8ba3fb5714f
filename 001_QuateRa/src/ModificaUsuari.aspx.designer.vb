Namespace QuateRa
Partial Public Class ModificaUsuari

    '''<summary>
    '''control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''control TextBoxNom.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxNom As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control TextBoxCognoms.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxCognoms As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control TextBoxAdreca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxAdreca As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control TextBoxId.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxId As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control LabelPerfil.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents LabelPerfil As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''control TextBoxTelefon.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxTelefon As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control DropDownListPerfils.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents DropDownListPerfils As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''control TextBoxEmail.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control TextBoxMotiuBaixa.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxMotiuBaixa As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control TextBoxNomUser.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents TextBoxNomUser As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''control LabelDataAlta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents LabelDataAlta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''control CheckBoxActiu.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents CheckBoxActiu As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''control Panel3.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Panel3 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''control DropDownListCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents DropDownListCerca As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''control ButtonCercaCamp.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents ButtonCercaCamp As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''control ButtonModifica.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents ButtonModifica As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''control ButtonNovaCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents ButtonNovaCerca As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''control Panel2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Panel2 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''control GridViewResultatCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents GridViewResultatCerca As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''control Timer1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer

    '''<summary>
    '''control ScriptManager1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp des del fitxer del dissenyador al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
End Class
End Namespace
