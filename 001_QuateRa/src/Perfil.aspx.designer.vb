Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class Perfil

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control TextBoxNom.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNom As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxCognoms.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxCognoms As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxAdreca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxAdreca As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxId.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxId As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control LabelPerfil.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelPerfil As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxTelefon.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxTelefon As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxEmail.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxNomUser.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNomUser As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarDataAlta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents CalendarDataAlta As Global.System.Web.UI.WebControls.Calendar
End Class
End Namespace
