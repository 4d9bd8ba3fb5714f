Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class GestioAjuda

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelId.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelId As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxPregunta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxPregunta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxResposta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxResposta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control ButtonGrava.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonGrava As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonModifica.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonModifica As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonElimina.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonElimina As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control GridViewAjuda.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewAjuda As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control Timer1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer

    '''<summary>
    '''Control ScriptManager1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
End Class
End Namespace
