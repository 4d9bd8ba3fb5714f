Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace QuateRa
''' <summary>
''' Shows the active user's events on the calendar cells and lists one month's events in the grid,
''' with user ids replaced by full names.
''' </summary>
Public Class VistaCalendari
    Inherits System.Web.UI.Page


    Private gestor As GestorCalendariBD = New GestorCalendariBD
    Private gestorUsuaris As GestorUsuarisBD = New GestorUsuarisBD

    ''' <summary>
    ''' Mostra i crea el botó al menú que permet retornar a la pàgina d'inici de l'usuari actual
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub IniciUsuari()

        Dim ubicacio As String = ""

        ' Checks run in this order, so a profile containing several roles goes to the first match:
        ' Administrador, then Tutor, then Alumne.
        If (UsuariActiu.perfilUsuari.Contains("Administrador")) Then
            ubicacio = "~/Pagines/IniciAdmin.aspx"
        ElseIf (UsuariActiu.perfilUsuari.Contains("Tutor")) Then
            ubicacio = "~/Pagines/IniciTutor.aspx"
        ElseIf (UsuariActiu.perfilUsuari.Contains("Alumne")) Then
            ubicacio = "~/Pagines/IniciAlumne.aspx"
        End If

        ' Response.Redirect with one argument ends the current response, so nothing after this
        ' call runs.
        Response.Redirect(ubicacio)

    End Sub

    ''' <summary>
    ''' Carrega el grid amb tots els events del mes en curs
    ''' </summary>
    ''' <param name="data">Data per la que volem obtenir tots els events del mes</param>
    ''' <remarks></remarks>
    Public Sub CarregarGrid(ByVal data As Date)
        ' The month comes from the date passed in, so any day of a month gives that month's list.
        ' The query result can be read only once, and Mono's grid reads an empty one twice to
        ' find its columns, so it gets a list.
        GridViewCalendari.DataSource = CType(gestor.RetornaLlistaEventsMes(UsuariActiu.idUsuari, data), IEnumerable(Of Object))?.ToList()
        GridViewCalendari.DataBind()
        ' Rows exist only after DataBind, and every rebind brings back the raw user id in column
        ' 3, so this loop must follow each DataBind. The index follows the column order in the
        ' markup.
        For Each row As GridViewRow In GridViewCalendari.Rows
            row.Cells(3).Text = Server.HtmlEncode(gestorUsuaris.ObteNomiCognomsUsuari(row.Cells(3).Text))
        Next
    End Sub

#Region "Events"
    ''' <summary>
    ''' Event que es produeix al carregar el calendari per primera vegada
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Later requests keep the grid through view state. A month change or a page change rebinds
        ' it explicitly.
        If Not IsPostBack Then

            CarregarGrid(Today)
        End If

    End Sub

    ''' <summary>
    ''' Event que mostra les dades del dia seleccionat
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Calendar1_DayRender(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.DayRenderEventArgs) Handles Calendar1.DayRender
        'Recorre tots els events en els que el ConeixementA de l'event sigui l'usuari actiu 
        'ja que en són els únics amb accés i per tant els que pot visualitzar
        For Each item In gestor.RetornaLlistaEventsUsuari(UsuariActiu.idUsuari)
            ' DayRender runs once for every day cell drawn, and each run fetches the user's full
            ' event list again. Text is appended, so several events on one day are stacked in the
            ' same cell.
            If e.Day.Date = item.Data Then
                'Si hi ha un event en el dia del calendari el mostra 
                e.Cell.Text &= e.Day.Date.Day & vbNewLine & Server.HtmlEncode(item.Descripcio)
                e.Cell.BackColor = Drawing.Color.Chartreuse
            End If
        Next
    End Sub

    ''' <summary>
    ''' Procediment que captura els events de canvi de Selecció
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Calendar1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.SelectionChanged

    End Sub

    ''' <summary>
    ''' Procediment que captura els events de canvi de Mes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub Calendar1_VisibleMonthChanged(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.MonthChangedEventArgs) Handles Calendar1.VisibleMonthChanged
        ' NewDate falls in the newly shown month, so the grid follows the calendar.
        CarregarGrid(e.NewDate)
    End Sub

    ''' <summary>
    ''' Procediment que captura els events de click al menú navegable
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Menu1_MenuItemClick(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.MenuEventArgs) Handles Menu1.MenuItemClick
        IniciUsuari()
    End Sub

    ''' <summary>
    ''' Procediment que captura els events de canvi de selecció al grid de visualització de dades
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub GridViewCalendari_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCalendari.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Permet el canvi de pàgina al grid de visualització
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub GridViewCalendari_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewCalendari.PageIndexChanging
        GridViewCalendari.PageIndex = e.NewPageIndex
        ' The month is the visible one. Until the month is changed, VisibleDate is DateTime.MinValue
        ' and the calendar shows today's month.
        CarregarGrid(If(Me.Calendar1.VisibleDate = Date.MinValue, Today, Me.Calendar1.VisibleDate))
    End Sub
#End Region

End Class
End Namespace
