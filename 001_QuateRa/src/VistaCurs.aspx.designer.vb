Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class VistaCurs

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListCursos.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents DropDownListCursos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control LabelTutor.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents LabelTutor As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control PanelRecursos.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents PanelRecursos As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control Label3.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control MenuRecursos.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents MenuRecursos As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control PanelContinguts.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents PanelContinguts As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control Label4.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control MenuContinguts.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents MenuContinguts As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control PanelTest.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents PanelTest As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control Label5.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control MenuTest.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents MenuTest As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control GridViewTestRealitzats.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents GridViewTestRealitzats As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
