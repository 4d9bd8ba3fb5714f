Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class GestioCalendari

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
    '''Control LabelId.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelId As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxDescripcio.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxDescripcio As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control LabelCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelCurs As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListCursos.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents DropDownListCursos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control LabelData.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelData As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control CalendarAlta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents CalendarAlta As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''Control ButtonGrava.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonGrava As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonModifica.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonModifica As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonElimina.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonElimina As Global.System.Web.UI.WebControls.Button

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

    '''<summary>
    '''Control GridViewEvents.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewEvents As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
