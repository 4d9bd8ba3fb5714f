Imports System.Web.UI.WebControls

Namespace QuateRa
''' <summary>
''' Lets a student pick an enrolled course and see its contents, resources, tests and completed
''' tests.
''' </summary>
Public Class VistaCurs
    Inherits System.Web.UI.Page

    Private gestorCursos As GestorCursosBD = New GestorCursosBD
    Private gestorUsuaris As GestorUsuarisBD = New GestorUsuarisBD
    ''' <summary>
    ''' A new page instance is built on each request, so this is set only in the first request's
    ''' CarregaCursosAlumne and is Nothing on postbacks.
    ''' </summary>
    Private cursPredet As String

#Region "Funcions"
    ''' <summary>
    ''' Comprova si el tests que l'alumne ha seleccionat ja s'ha realitzat.

    ''' </summary>
    ''' <returns>True si l'alumne ja ha realitzat el test, false si encara no l'ha realitzat</returns>
    ''' <remarks>Per al correcte funcionament de Session, s'ha de tenir accés a la variable UsuariActiu mitjançant eines externes al codi, aquesta comprovació s'ha de fer diverses vegades i no és operativa dins aquesta funció
    ''' i també s'ha de cridar a Session dos vegades, una en a la funció que realitza la redirecció de pàgina per a que svpersisteixi el nom del curs
    '''i una altre al finalitzar la realització de les proves per a que es recarregui correctament el contingut únic de cada curs</remarks>
    Public Function ComprovaTestRealitzat() As Boolean
       
        Dim resultat As Boolean = False

        Try
            ' SelectedValue is the IdTest stored as the item's Value when the test menu is filled.
            resultat = gestorCursos.ComprovaTestRealitzat(MenuTest.SelectedValue, UsuariActiu.idUsuari)


        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorCursosBD_ComprovaTestRealitzat & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' After any exception resultat stays False, so the caller treats the test as not yet done.
        Return resultat

    End Function

    ''' <summary>
    ''' Carrega els cursos en els que l'alumne està matriculat a la ComboBox que els mostra. Mostrant també el tutor principal de l'alumne.

    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CarregaCursosAlumne()

        Try

            Dim cont As Integer = 1

            For Each item In gestorCursos.RetornaLlistaCursosAlumne(UsuariActiu.idUsuari)
                ' Adding a string sets both text and value to the course Id, so SelectedValue and
                ' Text both return the Id.
                DropDownListCursos.Items.Add(item.Id)

                'Mostra i selecciona per defecte al DropDownList de Cursos el primer de la llista
                If cont = 1 Then
                    ' Only the first course becomes the default. With no courses, cursPredet stays
                    ' Nothing.
                    cursPredet = item.Id
                End If
                cont = cont + 1
            Next

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaCurs_CarregaCursosAlumne & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Carrega el contingut del curs passat per paràmetre

    ''' </summary>
    ''' <param name="idCurs">Id del curs que es vol carregar</param>
    ''' <remarks></remarks>
    Public Sub CarregaContingutCurs(ByVal idCurs As String)

        Try

            For Each item In gestorCursos.RetornaCurs(idCurs)
                ' If several rows come back, the last tutor is shown. With none, the label keeps
                ' its previous text.
                LabelTutor.Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(item.TutorPrincipal))
            Next

            'Buida el contingut dels tres menús
            MenuContinguts.Items.Clear()
            MenuRecursos.Items.Clear()
            MenuTest.Items.Clear()

            For Each item In gestorCursos.RetornaLlistaContingutsCurs(idCurs)
                Dim it As New MenuItem

                it.Text = item.Nom
                it.NavigateUrl = item.Ruta
                ' Opens contents in a new window so the course page stays open.
                it.Target = "_blank"
                MenuContinguts.Items.Add(it)

            Next

            For Each item In gestorCursos.RetornaLlistaRecursosCurs(idCurs)
                Dim iRec As New MenuItem

                iRec.Text = item.Nom
                iRec.NavigateUrl = item.Ruta
                iRec.Target = "_blank"
                MenuRecursos.Items.Add(iRec)

            Next

            For Each item In gestorCursos.RetornaLlistaTestCurs(idCurs)
                Dim iT As New MenuItem()

                iT.Text = item.Nom
                iT.Value = item.IdTest
                ' No NavigateUrl is set, so a click posts back and raises MenuItemClick.
                MenuTest.Items.Add(iT)

            Next

            ' This list depends only on the user, not on idCurs, so it is the same for every
            ' course.
            GridViewTestRealitzats.DataSource = gestorCursos.RetornaLlistaTestRealitzatsAlumne(UsuariActiu.idUsuari)
            GridViewTestRealitzats.DataBind()
            ' Column 0 holds a test id and column 2 a user id, both turned into names. The indexes
            ' follow the markup's column order.
            For Each fila As GridViewRow In GridViewTestRealitzats.Rows
                fila.Cells(0).Text = Server.HtmlEncode(gestorCursos.RetornaNomTest(fila.Cells(0).Text))
                fila.Cells(2).Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(fila.Cells(2).Text))
            Next


        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaVistaCurs_CarregaContingutCurs & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Event que es produeix al carregar la pàgina per primera vegada

    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
       

        ' Only the first request fills the list. Later, the dropdown keeps its items through view
        ' state.
        If Not IsPostBack Then

            CarregaCursosAlumne()
            CarregaContingutCurs(cursPredet)

        End If

    End Sub

    ''' <summary>
    ''' Procediment que controla el canvi de selecció al DropDownList dels cursos.

    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub DropDownListCursos_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListCursos.SelectedIndexChanged

        CarregaContingutCurs(DropDownListCursos.SelectedValue)

    End Sub

    ''' <summary>
    ''' Procediment que controla el click en un tests al menú del test.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub MenuTest_MenuItemClick(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.MenuEventArgs) Handles MenuTest.MenuItemClick

        ' Both values are stored before the check, so they are set even when the test was already
        ' done and no redirect happens.
        Session("idTest") = MenuTest.SelectedValue
       
        Session("idCurs") = DropDownListCursos.Text

        If ComprovaTestRealitzat() Then
            'Si el test ja s'ha realitzat, mostra per pantalla un missatge informatiu
            MsgBox(Resources.Missatges.Info_PaginaVistaCurs_TestRealitzat, MsgBoxStyle.Information)
        Else
            'Si el test no s'ha realitzat carrega la pàgina per fer-lo
            Response.Redirect("~/Pagines/RealitzarTest.aspx")
        End If

    End Sub


    Protected Sub GridViewTestRealitzats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewTestRealitzats.SelectedIndexChanged

    End Sub

    Protected Sub GridViewTestRealitzats_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewTestRealitzats.PageIndexChanging
        GridViewTestRealitzats.PageIndex = e.NewPageIndex
        ' Rebinds with the selected course, which also reloads its menus.
        CarregaContingutCurs(DropDownListCursos.SelectedValue)
    End Sub
#End Region

End Class
End Namespace
