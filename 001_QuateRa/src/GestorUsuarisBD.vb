Imports System.Data.Linq
Imports System.Data.SqlClient

Namespace QuateRa
Public Class GestorUsuarisBD

    Dim dc As QuateRaDataContext

    Sub New()
        dc = New QuateRaDataContext
    End Sub

    Public Function NouUsuari(id As String, nom As String, cognoms As String, dir As String, tel As String, mail As String, alta As Date, perfil As String) As Integer


        ' aquest mètode afegeix en BD un nou usuari

        Dim nomUsuari As String

        ' obtenim el nom d'usuari, que serà inalterable:
        ' la inicial del nom i els 8 primers del cognom

        nomUsuari = Left(nom, 1) & Left(cognoms, 8)

        Dim contrasenya As String

        'Construim la contrasenya inicial sense Espais per evitar problemes

        Dim PrefixContrasenya As String = "Campus"
        Dim AnyUsuari As Integer = Year(Today())
        contrasenya = PrefixContrasenya & AnyUsuari.ToString


        Try

            ' invocació al procediment exportat Nou usuari

            dc.InsertaUsuario(id, nom, cognoms, dir, tel, mail, alta, perfil, nomUsuari, contrasenya)

            ' retornem 0 per a dir que no ha skitat error

            Return 0


        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_NouUsuari & ex.Message)

            Return 1


        End Try


    End Function


    Public Function NouPerfil(descripcio As String)

        ' aquest mètode afegeix en BD un nou perfil


        Try

            ' invocació al procediment exportat Nou perfil

            dc.NouPerfil(descripcio)

            ' retornem 0 per a dir que no ha skitat error

            Return 0


        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_NouPerfil & ex.Message)

            Return 1


        End Try


    End Function


    Public Sub Usuari_A_Inactiu(id As String)


        ' Posem l'usuari inactiu:


        Try

            ' invocació al procediment exportat Usuari_a_inactiu

            dc.Usuari_a_inactiu(id)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_Usuari_A_Inactiu & ex.Message)


        End Try

    End Sub
    Public Sub Usuari_A_actiu(id As String)


        ' Posem l'usuari actiu:


        Try

            ' invocació al procediment exportat Usuari_A_ACTIU

            dc.Usuari_a_ACTIU(id)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_Usuari_A_actiu & ex.Message, MsgBoxStyle.Exclamation)


        End Try

    End Sub

    Public Function ModificaUsuari(id As String, nom As String, cognoms As String, dir As String, tel As String, mail As String, alta As Date, perfil As String, nomUser As String, estat As String)


        ' Abans de fer l'update mirem de que no vulgui acivar un usuari inactiu
        ' Si volem activar un usuari inactiu, cridem el procediment corresponent abans de fer l'update


        Try

            ' invocació del procediment exportat Modifica
            dc.ModificaUsuari(id, nom, cognoms, dir, tel, mail, alta, perfil, nomUser, estat)

            If estat = 1 Then

                dc.Usuari_a_ACTIU(id)

            End If

            ' retornem 0 per a dir que no ha skitat error

            Return 0


        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_ModificaUsuari & ex.Message)

            Return 1


        End Try


    End Function

    Public Function ActualitzaPass(idUser As String, pass As String) As Integer
        Dim retorn As Integer
        retorn = 0

        Try

            ' invocació del procediment exportat Modifica

            dc.ActualitzaPass(idUser, pass)

            ' retornem 0 per a dir que no ha skitat error

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_ActualitzaPass & ex.Message)

            retorn = 1


        End Try

        Return retorn

    End Function

    Public Sub EliminaUsuari(id As String)


        ' Eliminem un usuari


        Try

            ' invocació al procediment exportat Elimina

            dc.EliminaUsuari(id)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_EliminaUsuari & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Public Function ValidaContrasenya(idUser As String, pass As String) As Integer
        'Volem comprovar que la contrasenya antiga coincideix amb la del Idusuari. A tal efecte si ens retorna alguna dada vol dir que és correcte.
        'Torna 0 Si ha anat bé i la contrasenya coincideix
        'Torno 1 si no ha anat bé o si la contrasenya no coincideix

        Dim retorn As Integer = 1 'Partim suposant que no correspondrà

        Try
            For Each user As ValidaPassResult In dc.ValidaPass(idUser, pass)
                If user.Password.Trim(" ").Equals(pass) And user.UserId.Trim(" ").Equals(idUser) Then retorn = 0
            Next

        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_ValidaContrasenya & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Return retorn

    End Function

    Public Function RetornaPerfils() As ISingleResult(Of RetornaLlistaPerfilsResult)

        ' aquest mètode retorna tots els perfils

        Try
            ' invocació del procediment exportat retornaPerfils

            Return dc.RetornaLlistaPerfils

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_RetornaLlistaPerfils & ex.Message)

            Return Nothing

        End Try

    End Function
    Public Function RetornaUsuari(id As String) As ISingleResult(Of RetornaUsuariResult)

        Try
            ' invocació del procediment exportat retornaUsuari

            Return dc.RetornaUsuari(id)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_RetornaUsuari & ex.Message)

            Return Nothing

        End Try

    End Function
    Public Function esActiu(idUser As String) As Boolean
        Dim retorn As Boolean = True
        Try
            For Each user As RetornaUsuariResult In dc.RetornaUsuari(idUser)
                If user.Estat = 0 Then
                    retorn = False
                End If
            Next
        Catch ex As Exception
            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_RetornaUsuari & ex.Message)
        End Try
        Return retorn
    End Function

    Public Function ObteNomiCognomsUsuari(idUsuari As String) As String
        'Retornem una variable amb el nom i els cognoms de l'usuari

        ObteNomiCognomsUsuari = ""
        Try
            For Each nc As RetornaUsuariResult In RetornaUsuari(idUsuari)
                ObteNomiCognomsUsuari = nc.Nom.Trim(" ") & " " & nc.Cognoms
            Next

        Catch ex As Exception

        End Try

    End Function


    Public Sub CarregaUsuariActiu(nomUser As String, pass As String)

        ' Carreguem l'usuari actiu per a la resta de formularis

        Try

            For Each user As RetornaUsuariAutenticatResult In dc.RetornaUsuariAutenticat(nomUser, pass)
                UsuariActiu.idUsuari = user.Id
                UsuariActiu.nomUsuari = user.Nom
                UsuariActiu.cognomUsuari = user.Cognoms
                UsuariActiu.dirUsuari = user.Direccio
                UsuariActiu.telUsuari = user.Telefon
                UsuariActiu.mailUsuari = user.Email
                UsuariActiu.estatUsuari = user.Estat
                UsuariActiu.dataAlta = user.DataAlta
                UsuariActiu.passUsuari = user.Password
                UsuariActiu.userUsuari = user.NomUsuari
                UsuariActiu.perfilUsuari = user.Perfil
                Exit For
            Next

        Catch ex As Exception

        End Try

    End Sub

    Public Function RetornaTutors() As ISingleResult(Of RetornaTutorsResult)

        ' aquest mètode retorna només els usuaris amb perfils de Direccio i Professor


        Try
            ' invocació al procediment exportat RetornaLlistaTutors

            Return dc.RetornaTutors

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_RetornaTutors & ex.Message)

            Return Nothing

        End Try

    End Function

    Public Function RetornaUsuariCognoms(cognomUsuari As String) As IEnumerable

        ' Torna els usuaris amb els cognoms conques

        Try

            ' invocació del procediment exportat retornaUsuari

            Return From usersCercats In dc.Usuaris Where usersCercats.Cognoms.Contains(cognomUsuari) Select usersCercats

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_RetornaUsuari & ex.Message)

            Return Nothing

        End Try

    End Function

    Public Function RetornallistaUsuaris() As ISingleResult(Of RetornaLlistaUsuarisResult)

        ' Torna els usuaris per a la seva irtroudcció al programa de usuaris. DÓna tots.
        ' s'usa per autocompletar(ComboBox) amb les dades de usuaris amb certa restricció

        Try

            ' invocació del procediment exportat retornaUsuari

            Return dc.RetornaLlistaUsuaris

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorUsuarisBD_RetornaUsuari & ex.Message)

            Return Nothing

        End Try

    End Function

End Class
End Namespace
