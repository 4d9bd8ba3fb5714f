Namespace QuateRa
Partial Public Class ContingutCurs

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
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control TextBoxIdCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxIdCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxNomCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNomCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control GridViewCursos.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewCursos As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control GridViewLlistaContinguts.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewLlistaContinguts As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control ButtonAfegir.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonAfegir As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonEliminar.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonEliminar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control TextBoxIdContingut.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxIdContingut As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxNomNou.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNomNou As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxDescNou.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxDescNou As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxTipusNou.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxTipusNou As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control DropDownListCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents DropDownListCerca As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control ButtonCerca.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonCerca As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control GridViewContinguts.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewContinguts As Global.System.Web.UI.WebControls.GridView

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
