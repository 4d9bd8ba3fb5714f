Namespace QuateRa
Public Class ConsultaUsuari
    Inherits System.Web.UI.Page
    Dim gestor As New GestorUsuarisBD

    'Mostra als controls les dades de l'usuari seleccionat.
    Public Sub SeleccionaUsuari()

        ' The second cell of the selected row supplies the id to look up. If several records come
        ' back, the controls end up holding the last one.
        For Each usuari As RetornaUsuariResult In gestor.RetornaUsuari(GridViewResultatCerca.SelectedRow.Cells(1).Text)
            TextBoxId.Text = usuari.Id
            TextBoxNom.Text = usuari.Nom
            TextBoxCognoms.Text = usuari.Cognoms
            TextBoxAdreca.Text = usuari.Direccio
            TextBoxTelefon.Text = usuari.Telefon
            TextBoxEmail.Text = usuari.Email
            TextBoxMotiuBaixa.Text = usuari.MotiuBaixa
            TextBoxNomUser.Text = usuari.NomUsuari
            LabelPerfil.Text = usuari.Perfil
        Next


    End Sub
    
    ''' <summary>
    ''' The dropdown text chooses the search field. Any value other than "Id" or "Cognoms" leaves
    ''' DataSource as it was and binds it again.
    ''' </summary>
    Public Sub CarregaResultatCerca()

        Try
            If DropDownListCerca.Text = "Id" Then
                GridViewResultatCerca.DataSource = gestor.RetornaUsuari(TextBoxId.Text)
            ElseIf DropDownListCerca.Text = "Cognoms" Then
                GridViewResultatCerca.DataSource = gestor.RetornaUsuariCognoms(TextBoxCognoms.Text)
            End If

            GridViewResultatCerca.DataBind()
        Catch ex As Exception
            ' A failed lookup reports the resource message followed by the exception text.
            MsgBox(QuateRa.Resources.Missatges.Error_PaginaConsultaUsuari_CarregaResultatCerca + ex.Message)
        End Try

    End Sub

    'Carrega la llista de perfils.
    Public Sub CarregaLlistaPerfils()
        Dim nomPerfil As String
        Dim i As Integer

        'Omple el dropdownlist amb els tipus de perfils
        DropDownListPerfils.Items.Clear()
        nomPerfil = ""

        Try
            ' The counter i lets the loop keep only the first description. If there are no
            ' profiles, or the call fails before the first one, the label is left empty.
            i = 1
            For Each perfil As RetornaLlistaPerfilsResult In gestor.RetornaPerfils()
                DropDownListPerfils.Items.Add(perfil.Descripcio)
                If i = 1 Then nomPerfil = perfil.Descripcio
                i += 1
            Next

        Catch ex As Exception
            MsgBox(QuateRa.Resources.Missatges.Error_PaginaAltaUsuari_CarregaLlistaPerfils + ex.Message, MsgBoxStyle.Exclamation)
        End Try
        'Seleccionem el primer perfil de la llista.
        LabelPerfil.Text = nomPerfil
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list is filled only on the first request, so postbacks from searching or selecting a
        ' row do not clear and refill it.
        If Not IsPostBack Then
            CarregaLlistaPerfils()
        End If
    End Sub

    Protected Sub ButtonCercaCamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCercaCamp.Click
        CarregaResultatCerca()
    End Sub

    ''' <summary>
    ''' Choosing a row in the results grid copies that user's details into the form fields.
    ''' </summary>
    Protected Sub GridViewResultatCerca_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridViewResultatCerca.SelectedIndexChanged
        SeleccionaUsuari()
    End Sub
End Class
End Namespace
