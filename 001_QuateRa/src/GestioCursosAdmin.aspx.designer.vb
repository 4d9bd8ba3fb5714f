Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class GestioCursosAdmin

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control TextBoxIdCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxIdCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxNomCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNomCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxDescCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxDescCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control LabelTutor.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelTutor As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control GridViewTutors.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewTutors As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control LabelIdTutor.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelIdTutor As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelDataInici.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelDataInici As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control CalendarDataIniciCurs.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents CalendarDataIniciCurs As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''Control LabelDataFi.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelDataFi As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control CalendarDataFi.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents CalendarDataFi As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''Control ButtonGravar.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonGravar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control Timer1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer

    '''<summary>
    '''Control ScriptManager1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer de disseny al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
End Class
End Namespace
