Imports System.Web.UI.WebControls

Namespace QuateRa
Public Class BaixaUsuari
    Inherits System.Web.UI.Page

    Private gestor As New GestorUsuarisBD

    'Per consultar per curs els tutors i alumnes
    Private gestorCursos As New GestorCursosBD

    'Variable per a que es carregui la informació de quins cursos té el tutor/alumne que es vol baixar
    Dim missatgeDependencies As String

    Public Sub CarregaResultatCerca(ByVal id As String)

        Try
            'Segons valor DropDownListCerca, fem la consulta adequada
            If DropDownListCerca.Text = "Id" Then
                GridViewResultatCerca.DataSource = gestor.RetornaUsuari(TextBoxId.Text)

            ElseIf DropDownListCerca.Text = "Cognoms" Then
                GridViewResultatCerca.DataSource = gestor.RetornaUsuariCognoms(TextBoxCognoms.Text)
            End If

            GridViewResultatCerca.DataBind()

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaConsultaUsuari_CarregaResultatCerca & ex.Message)
        End Try

        'Un cop carregats tots els resultats, cal ocultar el botó de baixa ja que no hi ha cap usuari seleccionat.
        ButtonInactiu.Visible = False

    End Sub

    Public Sub CarregaLlistaPerfils()
        DropDownListPerfils.Items.Clear()
        Dim defaultPerfil As String = ""
        Try
            Dim comptador As Integer = 1
            For Each r In gestor.RetornaPerfils
                DropDownListPerfils.Items.Add(r.Descripcio)
                If comptador = 1 Then defaultPerfil = r.Descripcio
                comptador += 1
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_PaginaAltaUsuari_CarregaLlistaPerfils & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        LabelPerfil.Text = defaultPerfil
    End Sub

    Public Sub SeleccionaUsuari()
        Dim selectedRow As GridViewRow = GridViewResultatCerca.SelectedRow
        For Each r In gestor.RetornaUsuari(selectedRow.Cells(1).Text)
            TextBoxId.Text = r.Id
            TextBoxNom.Text = r.Nom
            TextBoxCognoms.Text = r.Cognoms
            TextBoxAdreca.Text = r.Direccio
            TextBoxTelefon.Text = r.Telefon
            TextBoxEmail.Text = r.Email
            LabelDataAlta.Text = CStr(r.DataAlta)
            TextBoxMotiuBaixa.Text = r.MotiuBaixa
            TextBoxNomUser.Text = r.NomUsuari
            LabelPerfil.Text = r.Perfil
            If r.Estat = 1 Then ButtonInactiu.Visible = True
        Next
    End Sub

    Public Sub MostrarInformacioAccio(ByVal msg As String)
        LabelInfo.Text = msg
        LabelInfo.Visible = True
        Timer1.Enabled = True
    End Sub

    Public Function Usuari_a_Inactiu() As Integer
        Try
            'Si es dona de baixa un Tutor amb Cursos o un Alumne matriculat en un o més cursos, cal previament donar de baixa aquesta dependència
            If Not TeDependencies() Then
                'Si retorna false vol dir que no te dependències, per tant es desactiva l'usuari
                gestor.Usuari_A_Inactiu(TextBoxId.Text)
                Usuari_a_Inactiu = 0
            Else
                MsgBox(missatgeDependencies, MsgBoxStyle.Information)
                Usuari_a_Inactiu = 1
            End If
        Catch ex As Exception
            Usuari_a_Inactiu = 1
        End Try
    End Function

    'Mètode per verificar si el tutor que es vol donar de baixa està assignat a un o més Cursos, o un Alumne està matriculat en un
    'o més Cursos.
    Public Function TeDependencies() As Boolean

        TeDependencies = False

        Try
            'Segons el perfil de l'usuari que es dóna de baixa
            If LabelPerfil.Text.Contains("Tutor") Then
                Dim cont As Integer = 0
                Dim msg As String = "El tutor " & gestor.ObteNomiCognomsUsuari(TextBoxId.Text) & " està assignat al curs " & vbCrLf
                For Each r In gestorCursos.RetornaLlistaCursosTutor(TextBoxId.Text)
                    cont = cont + 1
                    msg = msg & r.Nom & vbCrLf
                Next
                If cont > 0 Then
                    TeDependencies = True
                    msg = msg & Resources.Missatges.Info_PaginaModificaUsuari_TeDependencies_Tutor
                    missatgeDependencies = msg
                End If
            ElseIf LabelPerfil.Text.Contains("Alumne") Then
                Dim cont As Integer = 0
                Dim msg As String = "El alumne " & gestor.ObteNomiCognomsUsuari(TextBoxId.Text) & " està assignat al curs " & vbCrLf
                For Each r In gestorCursos.RetornaLlistaCursosAlumne(TextBoxId.Text)
                    cont = cont + 1
                    msg = msg & r.Nom & vbCrLf
                Next
                If cont > 0 Then
                    TeDependencies = True
                    msg = msg & Resources.Missatges.Info_PaginaModificaUsuari_TeDependencies_Alumne
                    missatgeDependencies = msg
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function EliminaUsuari() As Integer
        Try
            If UsuariActiu.idUsuari.Contains(TextBoxId.Text) Then
                EliminaUsuari = 1
            Else
                gestor.EliminaUsuari(TextBoxId.Text)

                'Per no carregar més informació, s'ha d'actualitzar el GridView
                CarregaResultatCerca(TextBoxId.Text)
                EliminaUsuari = 0
            End If

        Catch ex As Exception
            EliminaUsuari = 1
        End Try
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            CarregaLlistaPerfils()
        End If
    End Sub

    Protected Sub ButtonCercaCamp_Click(sender As Object, e As EventArgs) Handles ButtonCercaCamp.Click
        CarregaResultatCerca(TextBoxId.Text)
    End Sub

    Protected Sub GridViewResultatCerca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridViewResultatCerca.SelectedIndexChanged
        SeleccionaUsuari()
    End Sub

    Protected Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LabelInfo.Visible = False
        Timer1.Enabled = False
    End Sub

    Protected Sub ButtonInactiu_Click(sender As Object, e As EventArgs) Handles ButtonInactiu.Click
        If Usuari_a_Inactiu() = 0 Then
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaBaixaUsuari_Usuari_a_inactiu_OK)
        Else
            MostrarInformacioAccio(Resources.Missatges.Info_PaginaBaixaUsuari_Usuari_a_inactiu_KO)
        End If
        ButtonInactiu.Visible = False
    End Sub

End Class
End Namespace
