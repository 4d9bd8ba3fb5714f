' An ASP.NET page for linking students to courses. The user searches courses and students into two
' grids, and selecting a row copies its id and name into the text boxes. The add and remove
' buttons check that both id boxes are filled, then create or delete the link through the course
' manager and reload the course's student grid. Every reload reads the current text box and
' dropdown values, so what is shown follows what was last typed or selected. Result messages
' appear in a label that a timer hides again.
Imports System.Web.UI
Imports System.Web.UI.WebControls


Namespace QuateRa
Public Class AlumnesCurs
    Inherits System.Web.UI.Page

    Dim gestorCursos As New GestorCursosBD
    Dim gestorAlumnes As New GestorUsuarisBD

    ''' <summary>
    ''' Returns 0 when both id boxes have text and 1 otherwise. Both checks always run, so if both
    ''' boxes are empty the user gets two messages and the result is 1.
    ''' </summary>
    Public Function ComprovaDades() As Integer
        ComprovaDades = 0
        If (TextBoxIdCurs.Text = "") Then
            MsgBox(Resources.Missatges.Error_PaginaAlumnesCurs_ComprovaDades_IdCurs, MsgBoxStyle.Information)
            ComprovaDades = 1
        End If
        If (TextBoxIdAlumne.Text = "") Then
            MsgBox(Resources.Missatges.Error_PaginaAlumnesCurs_ComprovaDades_IdAlumne, MsgBoxStyle.Information)
            ComprovaDades = 1
        End If
    End Function

    Public Sub CarregaResultatCercaAlumnes()
        Try
            ' The dropdown value picks the query. Any other value sets no new source before the
            ' bind.
            If (DropDownListCercaCampAlumne.Text = "Id") Then
                GridViewAlumnes.DataSource = gestorAlumnes.RetornaUsuari(TextBoxIdAlumne.Text)
            ElseIf (DropDownListCercaCampAlumne.Text = "Cognoms") Then
                GridViewAlumnes.DataSource = gestorAlumnes.RetornaUsuariCognoms(TextBoxNomAlumne.Text)
            End If
            GridViewAlumnes.DataBind()
            ' After binding, rows whose ninth cell (index 8) holds 0 are hidden. This happens per
            ' page, so a page can show fewer rows than were bound.
            For Each fila As GridViewRow In GridViewAlumnes.Rows
                If (fila.Cells(8).Text = 0) Then
                    fila.Visible = False
                End If
            Next
        Catch e As Exception
            MsgBox(Resources.Missatges.Error_PaginaConsultaUsuari_CarregaResultatCerca & e.Message)
        End Try
    End Sub

    Public Sub CarregaResultatCercaCursos()
        Try
            If (DropDownListCercaCampCurs.Text = "Id") Then
                GridViewCursos.DataSource = gestorCursos.RetornaCurs(TextBoxIdCurs.Text)
            ElseIf (DropDownListCercaCampCurs.Text = "Nom") Then
                GridViewCursos.DataSource = gestorCursos.RetornaCursosNom(TextBoxNomCurs.Text)
            End If
            GridViewCursos.DataBind()
            For Each fila As GridViewRow In GridViewCursos.Rows
                ' Column 6 holds a user id, which is replaced with that user's full name. The name
                ' is HTML-encoded because text set directly on a cell is rendered as markup.
                fila.Cells(6).Text = Server.HtmlEncode(gestorAlumnes.ObteNomiCognomsUsuari(fila.Cells(6).Text))
            Next
            'Cal buidar l'altre gridView perquè quedi només l'alumnat al curs seleccionat
            GridViewAlumnesCurs.DataSource = Nothing
            ' Binding to Nothing clears the course's student grid.
            GridViewAlumnesCurs.DataBind()
        Catch e As Exception
            MsgBox(Resources.Missatges.Error_PaginaBaixaCursos_CarregaResultatCerca & e.Message)
        End Try
    End Sub

    Public Sub SeleccionaCurs()
        Dim Fila As GridViewRow = GridViewCursos.SelectedRow
        Try
            ' The course is queried again by the id in the selected row's second cell. If several
            ' results come back, the last one stays in the boxes.
            For Each Dada As RetornaCursResult In gestorCursos.RetornaCurs(Fila.Cells(1).Text)
                TextBoxIdCurs.Text = Dada.Id
                TextBoxNomCurs.Text = Dada.Nom
            Next
            'Mostrem la llista d'alumnes del curs seleccionat
            CarregaLlistaAlumnesCurs()
        Catch e As Exception
            MsgBox(Resources.Missatges.Error_PaginaBaixaCursos_CarregaResultatCerca & e.Message)
        End Try

    End Sub

    Public Sub CarregaLlistaAlumnesCurs()
        Try
            ' Uses the id box rather than the grid selection, so a typed id also works.
            GridViewAlumnesCurs.DataSource = gestorCursos.RetornaLlistaAlumnesCurs(TextBoxIdCurs.Text)
            GridViewAlumnesCurs.DataBind()
            GridViewAlumnesCurs.Caption = "Llista Alumnes del curs " & Server.HtmlEncode(TextBoxIdCurs.Text)
            'for each usuari en gridview canvia el valor de la id per el nom i cognoms
            For Each fila As GridViewRow In GridViewAlumnesCurs.Rows
                ' The first column arrives as user ids, and each one is looked up and swapped for
                ' an encoded full name.
                fila.Cells(0).Text = Server.HtmlEncode(gestorAlumnes.ObteNomiCognomsUsuari(fila.Cells(0).Text))
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaAlumnesCurs_CarregaLlistaAlumnesCurs & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SeleccionaUsuari()
        Dim Fila As GridViewRow = GridViewAlumnes.SelectedRow
        ' Puts Cognoms into the name box, which is the same box the Cognoms search reads.
        For Each Dada As RetornaUsuariResult In gestorAlumnes.RetornaUsuari(Fila.Cells(1).Text)
            TextBoxIdAlumne.Text = Dada.Id
            TextBoxNomAlumne.Text = Dada.Cognoms
        Next
    End Sub

    ''' <summary>
    ''' Shows the message and starts Timer1. Timer1_Tick hides the label and stops the timer, so
    ''' each message lasts one tick interval.
    ''' </summary>
    Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True
    End Sub

    Public Sub AssignarAlumne()
        Try

            ' A return value of 0 counts as success, and only then is the list reloaded.
            If (gestorCursos.AssignaAlumne(TextBoxIdAlumne.Text, TextBoxIdCurs.Text) = 0) Then
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaAlumnesCurs_AssignarAlumne_OK)
                CarregaLlistaAlumnesCurs()
            Else
                MostrarInformacioAccio(Resources.Missatges.Info_PaginaAlumnesCurs_AssignarAlumne_KO)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub DesassignaAlumne()
        Try
            ' Counted as success unless the call throws. Any exception shows the failure message
            ' instead.
            gestorCursos.EliminaAssignacioAlumne(TextBoxIdAlumne.Text, TextBoxIdCurs.Text)
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaAlumnesCurs_DesassignaAlumne_OK)
            'Carrega la nova llista de alumnes del curs
            CarregaLlistaAlumnesCurs()
        Catch ex As Exception
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaAlumnesCurs_DesassignaAlumne_KO)
        End Try
    End Sub


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub GridViewCursos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewCursos.SelectedIndexChanged
        'Per veure informació del curs que estem seleccionant
        SeleccionaCurs()
    End Sub

    Protected Sub ButtonCercaCurs_Click(sender As Object, e As EventArgs) Handles ButtonCercaCurs.Click
        CarregaResultatCercaCursos()
    End Sub


    Protected Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub GridViewAlumnes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewAlumnes.SelectedIndexChanged
        'Per veure informació del usuari que estem seleccionant
        SeleccionaUsuari()
    End Sub

    Protected Sub ButtonCercaAlumne_Click(sender As Object, e As EventArgs) Handles ButtonCercaAlumne.Click
        CarregaResultatCercaAlumnes()
    End Sub

    Protected Sub ButtonAfegeix_Click(sender As Object, e As EventArgs) Handles ButtonAfegeix.Click
        'Afegirem un alumne al curs seleccionat
        If (ComprovaDades() = 0) Then
            AssignarAlumne()
        End If
    End Sub

    Protected Sub ButtonElimina_Click(sender As Object, e As EventArgs) Handles ButtonElimina.Click
        'Eliminarem l'assignació de l'alumne seleccionat al curs escollit
        If (ComprovaDades() = 0) Then
            DesassignaAlumne()
        End If
    End Sub


    Protected Sub GridViewCursos_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewCursos.PageIndexChanging
        ' The new index must be set before reloading, which repeats the course search with the
        ' current inputs and clears the course's student grid.
        GridViewCursos.PageIndex = e.NewPageIndex
        CarregaResultatCercaCursos()
    End Sub

    Protected Sub GridViewAlumnesCurs_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewAlumnesCurs.PageIndexChanging
        ' Reloads by the current id box, so the page changes the list of whatever course is now
        ' typed there.
        GridViewAlumnesCurs.PageIndex = e.NewPageIndex
        CarregaLlistaAlumnesCurs()
    End Sub

    Protected Sub GridViewAlumnes_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewAlumnes.PageIndexChanging
        ' Re-runs the student search with the current dropdown and text boxes, and hides rows
        ' again on the new page.
        GridViewAlumnes.PageIndex = e.NewPageIndex
        CarregaResultatCercaAlumnes()
    End Sub
End Class
End Namespace
