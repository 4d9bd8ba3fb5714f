Option Strict On
Option Explicit On


Namespace QuateRa
Partial Public Class Avaluacio
    
    '''<summary>
    '''Control Menu1 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu
    
    '''<summary>
    '''Control Label2 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Control DropDownListCursos 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents DropDownListCursos As Global.System.Web.UI.WebControls.DropDownList
    
    '''<summary>
    '''Control LabelCurs 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelCurs As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Control LabelIdAlumne 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelIdAlumne As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Control LabelNomAlumne 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelNomAlumne As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Control Panel1 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel
    
    '''<summary>
    '''Control LabelNota 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelNota As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Control Panel2 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents Panel2 As Global.System.Web.UI.WebControls.Panel
    
    '''<summary>
    '''Control LabelIdTest 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents LabelIdTest As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Control GridViewTestRealitzats 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewTestRealitzats As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''Control GridViewRespostesEscollides 
    '''</summary>
    '''<remarks>
    '''Camp generat automàticament.
    '''Per a canviar-lo, moveu la declaració del camp del fitxer de dissenyador al fitxer code-behind.
    '''</remarks>
    Protected WithEvents GridViewRespostesEscollides As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
