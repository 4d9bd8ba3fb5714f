Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class VistaCalendari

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
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control Calendar1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents Calendar1 As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''Control GridViewCalendari.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador
    '''al fitxer de codi subjacent.
    '''</remarks>
    Protected WithEvents GridViewCalendari As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
