Imports System.Web.UI.WebControls

Namespace QuateRa
Partial Public Class GestioCalendari
    Inherits System.Web.UI.Page

    Dim gestorCalendari As New GestorCalendariBD
    Dim gestorUsuaris As New GestorUsuarisBD
    Dim gestorCursos As New GestorCursosBD

    ''' <summary>
    ''' Enabling Timer1 lets its next tick hide this message; the tick also turns the timer off, so
    ''' each message gets a single tick.
    ''' </summary>
    Public Sub MostrarInformacioAccio(ByVal msg As String)
        'Aquesta sub mostra informació d'accions per pantalla a la cel·la superior del formulari
        Me.LabelInfo.Text = msg
        Me.LabelInfo.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns 0 when the data is valid and 1 when the description is empty. Only the empty string
    ''' is rejected, so whitespace passes.
    ''' </summary>
    Public Function ComprovaDades() As Integer
        ComprovaDades = 0

        If (Me.TextBoxDescripcio.Text = "") Then
            'S'ha d'informar la descripció per donar d'alta un nou event
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioCalendari_ComprovaDades_Descripcio)
            ComprovaDades = 1
        End If
    End Function


    Public Sub CarregaEvents()
        'Aquesta sub carrega en el gridview els events disponibles
        Try
            Me.GridViewEvents.DataSource = gestorCalendari.RetornaLlistaEvents
            Me.GridViewEvents.DataBind()

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioCalendari_CarregaEvents & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    Public Sub NouEvent()
        Dim codi As Integer

        Try
            'L'usuari és 0 (públic) en l'Event tota vegada que aquest no pugui ser un usuari aliè a la nostra organització
            'i només els administradors poden donar d'alta events de Calendari
            codi = gestorCalendari.NouEvent(Me.TextBoxDescripcio.Text & "_" & Me.LabelCurs.Text, "", Me.LabelCurs.Text, Me.LabelData.Text)
            ' Any nonzero code shows no message.
            If (codi = 0) Then
                'Les dades s'han gravat correctament
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioCalendari_NouEvent_OK)

            End If

        Catch ex As Exception
            'Error general no controlat
            MsgBox(Resources.Missatges.Info_PaginaGestioCalendari_NouEvent_KO & ex.Message)
        End Try

        ' Runs after both success and failure, so the grid always reflects the store.
        Call Me.CarregaEvents()
    End Sub

    Public Sub NetejaPantalla()

        'Eliminem les dades del formulari
        Me.LabelId.Text = ""        'Aquesta informació no és visible a l'usuari
        Me.TextBoxDescripcio.Text = ""

    End Sub


    Public Sub SeleccionaEvent()
        ' SelectedRow must be set, and the event id is read from the second cell. If several
        ' events come back, the last one fills the form.
        Dim row As GridViewRow = GridViewEvents.SelectedRow

        'La recuperació de l’Event s'ha de fer per l'identificador associat
        For Each event1 As RetornaLlistaEvents_IdResult In gestorCalendari.RetornaLlistaEventsId(row.Cells(1).Text)

            Me.LabelId.Text = CStr(event1.IdEvent())
            Me.TextBoxDescripcio.Text = event1.Descripcio
            Me.LabelCurs.Text = event1.Curs
            Me.LabelData.Text = event1.Data
            Me.CalendarAlta.SelectedDate = event1.Data
        Next

    End Sub

    Public Sub ModificaEvent()
        Try
            Dim codi As Integer
            ' Relies on LabelId from SeleccionaEvent. The description is passed as typed, without
            ' the "_" course suffix that NouEvent adds.
            codi = gestorCalendari.ModificaEvent(Me.LabelId.Text, Me.TextBoxDescripcio.Text, "", Me.LabelCurs.Text, Me.LabelData.Text)

            If codi = 0 Then
                'Dades actualitzades correctament
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioCalendari_ModificaEvent_OK)
            End If

            Call Me.CarregaEvents()

        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioCalendari_ModificaEvent_KO & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Returns 0 on success and 1 on any exception. The grid reload and form clearing only happen
    ''' when the delete does not throw.
    ''' </summary>
    Public Function EliminaEvent() As Integer
        Try
            gestorCalendari.EliminaEvent(Me.LabelId.Text)
            Call Me.CarregaEvents()
            Call Me.NetejaPantalla()
            EliminaEvent = 0

        Catch ex As Exception
            EliminaEvent = 1
        End Try

    End Function

    Public Sub CarregaLlistaCursos()
        'Aquesta sub carrega en el dropdown els cursos disponibles dins de l'aplicació
        Dim iMig As Integer
        Dim sValorMig As String = ""

        Me.DropDownListCursos.Items.Clear()
        Try

            iMig = 1
            For Each itemllista As RetornaLlistaCursosResult In gestorCursos.RetornaLlistaCursos

                Me.DropDownListCursos.Items.Add(itemllista.Id)
                ' Only the first course is kept, so LabelCurs starts on the first listed course.
                ' It stays empty if the list is empty or loading fails.
                If iMig = 1 Then
                    sValorMig = itemllista.Id
                End If
                iMig = iMig + 1

            Next

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_CarregaLlistaPerfils & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Me.LabelCurs.Text = sValorMig
    End Sub


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Grid and course list are loaded only on the first request.
        If IsPostBack Then Exit Sub

        'La pàgina per definició només es carrega per primera vegada
        Call Me.CarregaEvents()
        Call Me.CarregaLlistaCursos()
    End Sub

    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Aquest temporitzador permet als missatges desaparèixer passat un temps de les dates

        Me.LabelInfo.Visible = False
        Me.Timer1.Enabled = False

    End Sub

    Protected Sub ButtonGrava_Click(sender As Object, e As EventArgs) Handles ButtonGrava.Click
        'Abans de gravar les dades es pot verificar que no s'hagi polsat al botó cancel·lar (que fa un submit de la pàgina)
        If Page.IsValid Then

            If ComprovaDades() = 0 Then
                Call Me.NouEvent()
            End If
        End If
    End Sub

    Protected Sub GridViewEvents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewEvents.SelectedIndexChanged
        Call Me.SeleccionaEvent()
    End Sub

    Protected Sub ButtonElimina_Click(sender As Object, e As EventArgs) Handles ButtonElimina.Click
        If Me.EliminaEvent() = 0 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioCalendari_EliminaEvent_OK)
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioCalendari_EliminaEvent_KO)
        End If
    End Sub

    Protected Sub ButtonModifica_Click(sender As Object, e As EventArgs) Handles ButtonModifica.Click
        If ComprovaDades() = 0 Then
            Call Me.ModificaEvent()
        End If
    End Sub

    Protected Sub DropDownListCursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListCursos.SelectedIndexChanged
        Me.LabelCurs.Text = Me.DropDownListCursos.Text
    End Sub

    Protected Sub GridViewEvents_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewEvents.PageIndexChanging
        ' The new page index must be set before rebinding, or the grid shows the previous page.
        GridViewEvents.PageIndex = e.NewPageIndex

        Call Me.CarregaEvents()
    End Sub

    Protected Sub CalendarAlta_SelectionChanged(sender As Object, e As EventArgs) Handles CalendarAlta.SelectionChanged
        ' The selected date is stored as text and later passed to NouEvent and ModificaEvent.
        Me.LabelData.Text = Me.CalendarAlta.SelectedDate
    End Sub
End Class
End Namespace
