' Holds one row of a user list result set: identity, contact details, registration date, status,
' optional deregistration data and profile. LINQ to SQL builds it through the parameterless
' constructor and writes each column straight into the private field named by its Storage setting,
' so the setters run only when other code assigns values. Columns without NOT NULL (Telefon,
' DataBaixa, MotiuBaixa) can come back as Nothing. Fixed-width NChar columns come back padded with
' trailing spaces.
Namespace QuateRa
Public Class RetornaLlistaUsuarisResult

    Private _Id As String

    Private _Nom As String

    Private _Cognoms As String

    Private _Direccio As String

    Private _Telefon As String

    Private _Email As String

    Private _DataAlta As Date

    Private _Estat As Integer

    ''' <summary>
    ''' This is a nullable Date because the column allows NULL; a user with no deregistration date
    ''' reads as Nothing, not as Date.MinValue.
    ''' </summary>
    Private _DataBaixa As Date?

    Private _MotiuBaixa As String

    Private _Perfil As String

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' NChar(9) pads short ids with spaces to nine characters: "123" reads back as "123" followed
    ''' by six spaces, and an ordinal comparison with "123" fails.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set
            If (String.Equals(Me._Id, value) = false) Then
                Me._Id = value
            End If
        End Set
    End Property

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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cognoms", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Cognoms() As String
        Get
            Return Me._Cognoms
        End Get
        Set
            If (String.Equals(Me._Cognoms, value) = false) Then
                Me._Cognoms = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Direccio", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Direccio() As String
        Get
            Return Me._Direccio
        End Get
        Set
            If (String.Equals(Me._Direccio, value) = false) Then
                Me._Direccio = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' No NOT NULL and no CanBeNull:=false, so Telefon may be Nothing; String.Equals treats two
    ''' Nothing values as equal, so the setter skips that case.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telefon", DbType:="NChar(9)")>  _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set
            If (String.Equals(Me._Telefon, value) = false) Then
                Me._Telefon = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' NChar(20) pads the address with trailing spaces up to 20 characters, and any longer value
    ''' does not fit the column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If (String.Equals(Me._Email, value) = false) Then
                Me._Email = value
            End If
        End Set
    End Property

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

    ''' <summary>
    ''' Estat maps to a non-nullable Integer, so it always holds a value when read from a row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Estat", DbType:="Int NOT NULL")>  _
    Public Property Estat() As Integer
        Get
            Return Me._Estat
        End Get
        Set
            If ((Me._Estat = value)  _
                        = false) Then
                Me._Estat = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataBaixa", DbType:="Date")>  _
    Public Property DataBaixa() As Date?
        Get
            Return Me._DataBaixa
        End Get
        Set
            ' Nullable Equals treats Nothing and Nothing as equal and compares the dates when both
            ' have values, so clearing an already empty date stores nothing.
            If (Me._DataBaixa.Equals(value) = false) Then
                Me._DataBaixa = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' MotiuBaixa is nullable and NChar(30), so it reads as either Nothing or a string padded to 30
    ''' characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MotiuBaixa", DbType:="NChar(30)")>  _
    Public Property MotiuBaixa() As String
        Get
            Return Me._MotiuBaixa
        End Get
        Set
            If (String.Equals(Me._MotiuBaixa, value) = false) Then
                Me._MotiuBaixa = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' NChar(15) pads Perfil with trailing spaces, so a test with Contains matches where a test
    ''' with Equals on the unpadded name does not.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If (String.Equals(Me._Perfil, value) = false) Then
                Me._Perfil = value
            End If
        End Set
    End Property
End Class
End Namespace
