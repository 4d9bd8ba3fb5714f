Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class VistaNoticia

    '''<summary>
    '''Control ButtonTornar.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents ButtonTornar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control LabelTitol.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelTitol As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxNoticia.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxNoticia As Global.System.Web.UI.WebControls.TextBox
End Class
End Namespace
