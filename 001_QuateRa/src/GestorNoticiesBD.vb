Imports System.Data.Linq
Imports System.Data.SqlClient


Namespace QuateRa
Public Class GestorNoticiesBD


    Dim dc As QuateRaDataContext

    Sub New()
        dc = New QuateRaDataContext
    End Sub

    Public Function NovaNoticia(contingut As String, enllac As String, perfil As String, data As Date) As Integer


        ' aquest mètode afegeix en BD una nova notícia

        Try

            ' invocació al procediment exportat NovaNoticia

            dc.NovaNoticia(contingut, enllac, perfil, data)

            ' retornem 0 per a dir que no ha skitat error

            Return 0


        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorNoticiesBD_NovaNoticia & ex.Message, MsgBoxStyle.Exclamation)

            Return 1


        End Try


    End Function

    Public Function ModificaNoticia(id As String, contingut As String, enllac As String, data As Date, perfil As String)

        Try

            ' invocació del procediment exportat Modifica

            dc.ModificaNoticia(id, contingut, enllac, data, perfil)

            ' retornem 0 per a dir que no ha skitat error

            Return 0

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorNoticiesBD_ModificaNoticia & ex.Message)

            Return 1

        End Try

    End Function

    Public Function RetornaNoticia(id As Integer) As ISingleResult(Of RetornaNoticiaResult)

        ' aquest mètode retorna una Noticia depenent de l'identificador passat 

        Try
            ' invocació del procediment exportat retornaNoticia

            Return dc.RetornaNoticia(id)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorNoticiesBD_RetornaNoticia & ex.Message, MsgBoxStyle.Exclamation)

            Return Nothing

        End Try

    End Function

    Public Function RetornaLlistaNoticies() As ISingleResult(Of RetornaLlistaNoticiesResult)

        ' aquest mètode retorna totes les noticies el sistema

        Try
            ' invocació del procediment exportat retornaLlistaNoticies

            Return dc.RetornaLlistaNoticies

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorNoticiesBD_RetornaLlistaNoticies & ex.Message, MsgBoxStyle.Exclamation)

            Return Nothing

        End Try

    End Function

    Public Function RetornaLlistaNoticies(perfil As String) As ISingleResult(Of RetornaLlistaNoticiesPerfilResult)

        ' aquest mètode retorna les noticies del sistema per a un perfil

        Try
            ' invocació del procediment exportat retornaLlistaNoticiesPerfil

            Return dc.RetornaLlistaNoticiesPerfil(perfil)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorNoticiesBD_RetornaLlistaNoticies & ex.Message, MsgBoxStyle.Exclamation)

            Return Nothing

        End Try

    End Function

    Public Sub EliminaNoticia(id As String)
        ' aquest mètode elimina una Noticia del sistema

        Try
            ' invocació del procediment exportat Elimina

            dc.EliminaNoticia(id)

        Catch ex As Exception

            ' missatge en brut d'error

            MsgBox(Resources.Missatges.Error_GestorNoticiesBD_EliminaNoticia & ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub

End Class
End Namespace
