Namespace QuateRa
Partial Public Class GestioNoticies

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelId.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelId As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxEnllac.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxEnllac As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxDescripcio.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxDescripcio As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control LabelPerfil.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelPerfil As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListPerfils.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents DropDownListPerfils As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control LabelAlta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelAlta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control CalendarDataAlta.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents CalendarDataAlta As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''Control ButtonGravar.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonGravar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonModifica.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonModifica As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonElimina.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonElimina As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control GridViewNoticies.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewNoticies As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control Timer1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer

    '''<summary>
    '''Control ScriptManager1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar-lo, mogui la declaració del camp del fitxer del diseINyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
End Class
End Namespace
