Namespace QuateRa
Partial Public Class GestioAlumnes

    '''<summary>
    '''Control Menu1.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents Menu1 As Global.System.Web.UI.WebControls.Menu

    '''<summary>
    '''Control Label2.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control Panel1.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Control TextBoxIdCurs.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents TextBoxIdCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control TextBoxNomCurs.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents TextBoxNomCurs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control GridViewCursos.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents GridViewCursos As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Control GridViewLlistaAlumnes.
    '''</summary>
    '''<remarks>
    '''Camp autogenerat.
    '''Per modificar-lo, mogui la declaració de camps del fitxer de codi al fitxer del dissenyador.
    '''</remarks>
    Protected WithEvents GridViewLlistaAlumnes As Global.System.Web.UI.WebControls.GridView
End Class
End Namespace
