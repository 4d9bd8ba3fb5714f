Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class Login

    '''<summary>
    '''Control TextBoxUsuari.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxUsuari As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxContrasenya.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxContrasenya As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control ButtonEntra.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonEntra As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label
End Class
End Namespace
