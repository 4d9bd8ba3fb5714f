' Holds one row of a course-and-test result set as a plain data carrier that LINQ to SQL fills in.
' It builds the object with the parameterless constructor, then writes each column straight into
' the private field named by that column's Storage setting. Each column maps to one property, and
' every column here is declared NOT NULL. Setting a property only stores the new value; nothing
' else is notified.
Namespace QuateRa
Public Class RetornaLlistaTestCursResult

    Private _Id As Integer

    Private _Curs As String

    Private _Test As Integer

    Private _IdTest As Integer

    Private _Nom As String

    Private _DataAlta As Date

    Private _Actualitzat As Date

    ''' <summary>
    ''' LINQ to SQL needs this parameterless constructor so it can build the object before filling
    ''' its fields from a row.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Because Storage names the backing field, values read from the database go into _Id directly,
    ''' and the setter below does not run for them.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            ' The comparison only skips an assignment of an equal value; no event is raised in
            ' either case, so the outcome matches a plain assignment.
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Char(15) is fixed width, so SQL Server pads shorter values with spaces: a course "1A" comes
    ''' back as "1A" followed by 13 spaces. String.Equals is ordinal, so that padded value differs
    ''' from "1A".
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Curs() As String
        Get
            Return Me._Curs
        End Get
        Set
            If (String.Equals(Me._Curs, value) = false) Then
                Me._Curs = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", DbType:="Int NOT NULL")>  _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set
            If ((Me._IdTest = value)  _
                        = false) Then
                Me._IdTest = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' NChar(30) pads the same way, up to 30 characters, so trim Nom before comparing or displaying
    ''' it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(30) NOT NULL", CanBeNull:=false)>  _
    Public Property Nom() As String
        Get
            Return Me._Nom
        End Get
        Set
            If (String.Equals(Me._Nom, value) = false) Then
                Me._Nom = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A SQL Date column has no time of day, so DataAlta and Actualitzat always come back with a
    ''' time of 00:00.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")>  _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set
            If ((Me._DataAlta = value)  _
                        = false) Then
                Me._DataAlta = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Actualitzat", DbType:="Date NOT NULL")>  _
    Public Property Actualitzat() As Date
        Get
            Return Me._Actualitzat
        End Get
        Set
            If ((Me._Actualitzat = value)  _
                        = false) Then
                Me._Actualitzat = value
            End If
        End Set
    End Property
End Class
End Namespace
