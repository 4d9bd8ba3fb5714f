Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class GestioContingutsCurs

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelId.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents LabelId As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelInfo.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents LabelInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control RadioButtonContingut.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents RadioButtonContingut As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''Control RadioButtonRecurs.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents RadioButtonRecurs As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''Control TextBoxNom.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents TextBoxNom As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxDescripcio.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents TextBoxDescripcio As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxTipus.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents TextBoxTipus As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control ButtonGrava.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents ButtonGrava As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonModifica.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents ButtonModifica As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control ButtonElimina.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents ButtonElimina As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control Timer1.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer

    '''<summary>
    '''Control ScriptManager1.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''Control GridViewContinguts.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar, moveu la declaració del camp del fitxer del codi al fitxer del disseny.
    '''</remarks>
    Protected WithEvents GridViewContinguts As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
