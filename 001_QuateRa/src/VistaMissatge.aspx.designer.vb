Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class VistaMissatge

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control LabelDe.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelDe As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelEnviat.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelEnviat As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelAssumpte.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelAssumpte As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxCos.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents TextBoxCos As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CheckBox1.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents CheckBox1 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''Control TableHistorial.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents TableHistorial As Global.System.Web.UI.WebControls.Table

    '''<summary>
    '''Control Accio.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents Accio As Global.System.Web.UI.WebControls.TableCell

    '''<summary>
    '''Control Data.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents Data As Global.System.Web.UI.WebControls.TableCell

    '''<summary>
    '''Control Usuari.
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per modificar, moveu la declaració de camp del fitxer de camp de disseny a un fitxer code-behind.
    '''</remarks>
    Protected WithEvents Usuari As Global.System.Web.UI.WebControls.TableCell
End Class
End Namespace
