' Code-behind for a page that lists news items in a grid and lets the user create, edit and delete
' them, each tied to a profile and a start date. On the first request, Page_Load fills the profile
' list, sets the date label to today and binds the grid. Picking a grid row copies that record
' into the form. LabelId, LabelAlta and LabelPerfil carry the record's id, date and profile across
' postbacks, and the create, modify and delete calls read them from there. Results appear in
' LabelInfo, which Timer1 hides on its next tick.
Imports System.Web.UI.WebControls
Imports QuateRa.RetornaNoticiaResult
Imports QuateRa.RetornaLlistaNoticiesResult
Imports QuateRa.RetornaLlistaPerfilsResult

Namespace QuateRa
Public Class GestioNoticies
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' A new manager pair is built with each page instance, so every request gets its own.
    ''' </summary>
    Private gestorNoticies As GestorNoticiesBD = New GestorNoticiesBD()
    Private gestorUsuaris As GestorUsuarisBD = New GestorUsuarisBD()

#Region "Mètodes"
    ''' <summary>
    ''' Only a camp containing "Tot" assigns fresh data before binding, and every caller here passes
    ''' "Tot". Any other value rebinds whatever DataSource the grid already holds on this request.
    ''' </summary>
    Sub CarregaNoticies(ByVal camp As String)

        Try
            If camp.Contains("Tot") Then
                GridViewNoticies.DataSource = gestorNoticies.RetornaLlistaNoticies
            End If
            GridViewNoticies.DataBind()
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioNoticies_carregaNoticies & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when both fields are filled and 1 otherwise. Description is checked first, so when
    ''' both are empty only the description message appears.
    ''' </summary>
    Function ComprovaDades() As Integer

        ComprovaDades = 0
        If TextBoxDescripcio.Text = "" Then
            MsgBox(Resources.Missatges.Info_PaginaGestioNoticies_ComprovaDades_Descripcio, MsgBoxStyle.Information)
            ComprovaDades = 1
        ElseIf TextBoxEnllac.Text = "" Then
            MsgBox(Resources.Missatges.Info_PaginaGestioNoticies_ComprovaDades_Enllac, MsgBoxStyle.Information)
            ComprovaDades = 1
        End If
    End Function

    ''' <summary>
    ''' Fills the dropdown and copies the first description into LabelPerfil, so a new item has a
    ''' profile before the user picks one. With no profiles, or on an exception, LabelPerfil ends up
    ''' "".
    ''' </summary>
    Sub CarregaLlistaPerfils()

        DropDownListPerfils.Items.Clear()
        Dim desPerfil = ""

        Try
            Dim indice = 1
            For Each c As RetornaLlistaPerfilsResult In gestorUsuaris.RetornaPerfils()
                DropDownListPerfils.Items.Add(c.Descripcio)
                If (indice = 1) Then
                    desPerfil = c.Descripcio
                End If
                indice = indice + 1
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_CarregaLlistaPerfils & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        LabelPerfil.Text = desPerfil

    End Sub

    ''' <summary>
    ''' The message stays visible until Timer1 next ticks, because Timer1_Tick hides the label and
    ''' disables the timer again.
    ''' </summary>
    Sub MostrarInformacioAccio(ByVal msg As String)

        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True

    End Sub

    Sub NovaNoticia()

        Try
            Dim resultat = 0
            ' CDate parses LabelAlta, so it must hold a date string, as set by Page_Load,
            ' NetejaPantalla, SeleccionaNoticia or the calendar.
            resultat = gestorNoticies.NovaNoticia(TextBoxDescripcio.Text, TextBoxEnllac.Text, LabelPerfil.Text, CDate(LabelAlta.Text))
            If resultat = 0 Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioNoticies_NovaNoticia_OK)
            End If
        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioNoticies_NovaNoticia_KO & ex.Message)
        End Try

        ' Runs after the Try, so the grid is reloaded whether or not the insert succeeded.
        CarregaNoticies("Tot")

    End Sub

    Sub SeleccionaNoticia()

        Dim fila As GridViewRow = GridViewNoticies.SelectedRow

        Try
            ' The record id is read from the row's second cell (index 1). If several records come
            ' back, the last one's values stay in the form.
            For Each n As RetornaNoticiaResult In gestorNoticies.RetornaNoticia(CInt(fila.Cells(1).Text))
                ' LabelId is what ModificaNoticia and EliminaNoticia later use to target this
                ' record.
                LabelId.Text = CStr(n.Id)
                TextBoxDescripcio.Text = n.Contingut
                TextBoxEnllac.Text = n.TextEnllac
                LabelAlta.Text = CStr(n.DataAlta)
                CalendarDataAlta.SelectedDate = n.DataAlta
                LabelPerfil.Text = n.Perfil
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaGestioNoticies_carregaNoticies & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Sub ModificaNoticia()
        Try
            Dim resultat As Integer
            ' Uses the id, date and profile left in the labels by SeleccionaNoticia or by later
            ' edits.
            resultat = CInt(gestorNoticies.ModificaNoticia(LabelId.Text, TextBoxDescripcio.Text, TextBoxEnllac.Text, CDate(LabelAlta.Text), LabelPerfil.Text))
            If resultat = 0 Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioNoticia_ModificaNoticia_OK)
            End If
            CarregaNoticies("Tot")
        Catch ex As Exception
            MsgBox(Resources.Missatges.Info_PaginaGestioNoticia_ModificaNoticia_KO & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new entry, with today's date and the profile currently selected in
    ''' the dropdown.
    ''' </summary>
    Sub NetejaPantalla()
        LabelId.Text = ""
        TextBoxDescripcio.Text = ""
        TextBoxEnllac.Text = ""
        LabelAlta.Text = Today.ToString()
        CalendarDataAlta.SelectedDate = Today
        LabelPerfil.Text = DropDownListPerfils.Text
    End Sub

    ''' <summary>
    ''' Returns 0 after deleting, reloading and clearing. Returns 1 if any of those steps throws,
    ''' and then the form keeps its values.
    ''' </summary>
    Function EliminaNoticia() As Integer
        Try
            gestorNoticies.EliminaNoticia(LabelId.Text)
            CarregaNoticies("Tot")
            NetejaPantalla()
            EliminaNoticia = 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

#End Region

#Region "Esdeveniments"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initial loading happens only on the first request, so postbacks don't overwrite what the
        ' user selected or typed.
        If Not IsPostBack Then
            CarregaLlistaPerfils()
            LabelAlta.Text = Today.ToString()
            CarregaNoticies("Tot")
        End If
    End Sub

#End Region

    Protected Sub TextBoxDescripcio_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDescripcio.TextChanged

    End Sub

    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub CalendarDataAlta_SelectionChanged(sender As Object, e As EventArgs) Handles CalendarDataAlta.SelectionChanged
        ' CStr formats the date with the current culture, and CDate in the save methods parses it
        ' back the same way.
        LabelAlta.Text = CStr(CalendarDataAlta.SelectedDate)
    End Sub

    Protected Sub ButtonGravar_Click(sender As Object, e As EventArgs) Handles ButtonGravar.Click

        ' Both the page validators and ComprovaDades must pass before a new item is saved.
        If Me.Page.IsValid Then
            If ComprovaDades() = 0 Then
                NovaNoticia()
            End If
        End If

    End Sub

    Protected Sub DropDownListPerfils_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListPerfils.SelectedIndexChanged
        LabelPerfil.Text = DropDownListPerfils.Text
    End Sub

    Protected Sub GridViewNoticies_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewNoticies.SelectedIndexChanged
        SeleccionaNoticia()
    End Sub

    Protected Sub GridViewNoticies_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewNoticies.PageIndexChanging

        ' The new index must be set before rebinding, otherwise the grid shows the old page.
        GridViewNoticies.PageIndex = e.NewPageIndex
        CarregaNoticies("Tot")

    End Sub

    Protected Sub ButtonElimina_Click(sender As Object, e As EventArgs) Handles ButtonElimina.Click
        If EliminaNoticia() = 0 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioNoticies_EliminaNoticia_OK)
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaGestioNoticies_EliminaNoticia_KO)
        End If
    End Sub

    Protected Sub ButtonModifica_Click(sender As Object, e As EventArgs) Handles ButtonModifica.Click
        ' Only the ComprovaDades check runs before the update.
        If ComprovaDades() = 0 Then
            ModificaNoticia()
        End If
    End Sub
End Class
End Namespace
