Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class Enviats

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control GridViewEnviats.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a modificar-lo, moveu la declaració del camp del fitxer del dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewEnviats As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
