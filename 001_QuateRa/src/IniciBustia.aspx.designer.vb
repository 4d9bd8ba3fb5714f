Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class IniciBustia

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control GridViewRebuts.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewRebuts As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
