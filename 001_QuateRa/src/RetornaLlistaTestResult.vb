' Holds one row of a test list result set, with the same layout as the course-and-test row minus
' the course columns. LINQ to SQL builds it through the parameterless constructor and writes each
' column into the field named by its Storage setting.
Namespace QuateRa
Public Class RetornaLlistaTestResult

    Private _IdTest As Integer

    Private _Nom As String

    Private _DataAlta As Date

    Private _Actualitzat As Date

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Int NOT NULL maps to a non-nullable Integer, so a row can never leave IdTest as Nothing.
    ''' </summary>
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
    ''' NChar(30) values come back padded with trailing spaces to 30 characters, so trim Nom before
    ''' matching it.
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
    ''' The SQL Date type carries no time, so the time part read back is always midnight.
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
            ' The setter only stores a value that differs from the current one; no change event is
            ' raised.
            If ((Me._Actualitzat = value)  _
                        = false) Then
                Me._Actualitzat = value
            End If
        End Set
    End Property
End Class
End Namespace
