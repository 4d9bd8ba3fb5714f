Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



Public Class RetornaUsuariResult
    
    Private _Id As String
    
    Private _Nom As String
    
    Private _Cognoms As String
    
    Private _Direccio As String
    
    Private _Telefon As String
    
    Private _Email As String
    
    Private _DataAlta As Date
    
    Private _Estat As Integer
    
    Private _DataBaixa As System.Nullable(Of Date)
    
    Private _MotiuBaixa As String
    
    Private _Perfil As String
    
    Private _UserId As String
    
    Private _EstatAutenticacio As Integer
    
    Private _NomUsuari As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set
            If ((String.Equals(Me._Id, value) = false)) Then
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
            If ((String.Equals(Me._Nom, value) = false)) Then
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
            If ((String.Equals(Me._Cognoms, value) = false)) Then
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
            If ((String.Equals(Me._Direccio, value) = false)) Then
                Me._Direccio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telefon", DbType:="NChar(9)")>  _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set
            If ((String.Equals(Me._Telefon, value) = false)) Then
                Me._Telefon = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If ((String.Equals(Me._Email, value) = false)) Then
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
    Public Property DataBaixa() As System.Nullable(Of Date)
        Get
            Return Me._DataBaixa
        End Get
        Set
            If (Me._DataBaixa.Equals(value) = false) Then
                Me._DataBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MotiuBaixa", DbType:="NChar(30)")>  _
    Public Property MotiuBaixa() As String
        Get
            Return Me._MotiuBaixa
        End Get
        Set
            If ((String.Equals(Me._MotiuBaixa, value) = false)) Then
                Me._MotiuBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If ((String.Equals(Me._Perfil, value) = false)) Then
                Me._Perfil = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserId", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property UserId() As String
        Get
            Return Me._UserId
        End Get
        Set
            If ((String.Equals(Me._UserId, value) = false)) Then
                Me._UserId = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EstatAutenticacio", DbType:="Int NOT NULL")>  _
    Public Property EstatAutenticacio() As Integer
        Get
            Return Me._EstatAutenticacio
        End Get
        Set
            If ((Me._EstatAutenticacio = value)  _
                        = false) Then
                Me._EstatAutenticacio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NomUsuari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property NomUsuari() As String
        Get
            Return Me._NomUsuari
        End Get
        Set
            If ((String.Equals(Me._NomUsuari, value) = false)) Then
                Me._NomUsuari = value
            End If
        End Set
    End Property
End Class

Public Class RetornaNoticiaResult
    
    Private _Id As Integer
    
    Private _Contingut As String
    
    Private _TextEnllac As String
    
    Private _Perfil As String
    
    Private _DataAlta As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contingut", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Contingut() As String
        Get
            Return Me._Contingut
        End Get
        Set
            If ((String.Equals(Me._Contingut, value) = false)) Then
                Me._Contingut = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TextEnllac", DbType:="NChar(100) NOT NULL", CanBeNull:=false)>  _
    Public Property TextEnllac() As String
        Get
            Return Me._TextEnllac
        End Get
        Set
            If ((String.Equals(Me._TextEnllac, value) = false)) Then
                Me._TextEnllac = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If ((String.Equals(Me._Perfil, value) = false)) Then
                Me._Perfil = value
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
End Class

Public Class RetornaLlistaNoticiesResult
    
    Private _Id As Integer
    
    Private _Contingut As String
    
    Private _TextEnllac As String
    
    Private _Perfil As String
    
    Private _DataAlta As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contingut", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Contingut() As String
        Get
            Return Me._Contingut
        End Get
        Set
            If ((String.Equals(Me._Contingut, value) = false)) Then
                Me._Contingut = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TextEnllac", DbType:="NChar(100) NOT NULL", CanBeNull:=false)>  _
    Public Property TextEnllac() As String
        Get
            Return Me._TextEnllac
        End Get
        Set
            If ((String.Equals(Me._TextEnllac, value) = false)) Then
                Me._TextEnllac = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If ((String.Equals(Me._Perfil, value) = false)) Then
                Me._Perfil = value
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
End Class

Public Class RetornaLlistaNoticiesPerfilResult
    
    Private _Id As Integer
    
    Private _Contingut As String
    
    Private _TextEnllac As String
    
    Private _Perfil As String
    
    Private _DataAlta As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contingut", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Contingut() As String
        Get
            Return Me._Contingut
        End Get
        Set
            If ((String.Equals(Me._Contingut, value) = false)) Then
                Me._Contingut = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TextEnllac", DbType:="NChar(100) NOT NULL", CanBeNull:=false)>  _
    Public Property TextEnllac() As String
        Get
            Return Me._TextEnllac
        End Get
        Set
            If ((String.Equals(Me._TextEnllac, value) = false)) Then
                Me._TextEnllac = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If ((String.Equals(Me._Perfil, value) = false)) Then
                Me._Perfil = value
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
End Class

Public Class RetornaLlistaEventsCursResult
    
    Private _IdEvent As Integer
    
    Private _Descripcio As String
    
    Private _Data As Date
    
    Private _Perfil As String
    
    Private _Curs As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdEvent", DbType:="Int NOT NULL")>  _
    Public Property IdEvent() As Integer
        Get
            Return Me._IdEvent
        End Get
        Set
            If ((Me._IdEvent = value)  _
                        = false) Then
                Me._IdEvent = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="Date NOT NULL")>  _
    Public Property Data() As Date
        Get
            Return Me._Data
        End Get
        Set
            If ((Me._Data = value)  _
                        = false) Then
                Me._Data = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(10)")>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If ((String.Equals(Me._Perfil, value) = false)) Then
                Me._Perfil = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Int NOT NULL")>  _
    Public Property Curs() As Integer
        Get
            Return Me._Curs
        End Get
        Set
            If ((Me._Curs = value)  _
                        = false) Then
                Me._Curs = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaFAQResult
    
    Private _Id As Integer
    
    Private _Pregunta As String
    
    Private _Resposta As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pregunta", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Pregunta() As String
        Get
            Return Me._Pregunta
        End Get
        Set
            If ((String.Equals(Me._Pregunta, value) = false)) Then
                Me._Pregunta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Resposta() As String
        Get
            Return Me._Resposta
        End Get
        Set
            If ((String.Equals(Me._Resposta, value) = false)) Then
                Me._Resposta = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaFAQ_IdResult
    
    Private _Id As Integer
    
    Private _Pregunta As String
    
    Private _Resposta As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pregunta", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Pregunta() As String
        Get
            Return Me._Pregunta
        End Get
        Set
            If ((String.Equals(Me._Pregunta, value) = false)) Then
                Me._Pregunta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Resposta() As String
        Get
            Return Me._Resposta
        End Get
        Set
            If ((String.Equals(Me._Resposta, value) = false)) Then
                Me._Resposta = value
            End If
        End Set
    End Property
End Class

Public Class RetornaTutorsResult
    
    Private _Id As String
    
    Private _Nom As String
    
    Private _Cognoms As String
    
    Private _Direccio As String
    
    Private _Telefon As String
    
    Private _Email As String
    
    Private _DataAlta As Date
    
    Private _Estat As Integer
    
    Private _DataBaixa As System.Nullable(Of Date)
    
    Private _MotiuBaixa As String
    
    Private _Perfil As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set
            If ((String.Equals(Me._Id, value) = false)) Then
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
            If ((String.Equals(Me._Nom, value) = false)) Then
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
            If ((String.Equals(Me._Cognoms, value) = false)) Then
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
            If ((String.Equals(Me._Direccio, value) = false)) Then
                Me._Direccio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telefon", DbType:="NChar(9)")>  _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set
            If ((String.Equals(Me._Telefon, value) = false)) Then
                Me._Telefon = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If ((String.Equals(Me._Email, value) = false)) Then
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
    Public Property DataBaixa() As System.Nullable(Of Date)
        Get
            Return Me._DataBaixa
        End Get
        Set
            If (Me._DataBaixa.Equals(value) = false) Then
                Me._DataBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MotiuBaixa", DbType:="NChar(30)")>  _
    Public Property MotiuBaixa() As String
        Get
            Return Me._MotiuBaixa
        End Get
        Set
            If ((String.Equals(Me._MotiuBaixa, value) = false)) Then
                Me._MotiuBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If ((String.Equals(Me._Perfil, value) = false)) Then
                Me._Perfil = value
            End If
        End Set
    End Property
End Class

Public Class RetornaCursResult
    
    Private _Id As String
    
    Private _Nom As String
    
    Private _Descripcio As String
    
    Private _DataInici As Date
    
    Private _DataFi As Date
    
    Private _TutorPrincipal As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set
            If ((String.Equals(Me._Id, value) = false)) Then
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
            If ((String.Equals(Me._Nom, value) = false)) Then
                Me._Nom = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataInici", DbType:="Date NOT NULL")>  _
    Public Property DataInici() As Date
        Get
            Return Me._DataInici
        End Get
        Set
            If ((Me._DataInici = value)  _
                        = false) Then
                Me._DataInici = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataFi", DbType:="Date NOT NULL")>  _
    Public Property DataFi() As Date
        Get
            Return Me._DataFi
        End Get
        Set
            If ((Me._DataFi = value)  _
                        = false) Then
                Me._DataFi = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TutorPrincipal", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property TutorPrincipal() As String
        Get
            Return Me._TutorPrincipal
        End Get
        Set
            If ((String.Equals(Me._TutorPrincipal, value) = false)) Then
                Me._TutorPrincipal = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaEventsUsuariResult
    
    Private _Curs As String
    
    Private _Descripcio As String
    
    Private _Data As Date
    
    Private _Alumne As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Curs() As String
        Get
            Return Me._Curs
        End Get
        Set
            If ((String.Equals(Me._Curs, value) = false)) Then
                Me._Curs = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="Date NOT NULL")>  _
    Public Property Data() As Date
        Get
            Return Me._Data
        End Get
        Set
            If ((Me._Data = value)  _
                        = false) Then
                Me._Data = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If ((String.Equals(Me._Alumne, value) = false)) Then
                Me._Alumne = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaEventsMesResult
    
    Private _Curs As String
    
    Private _Descripcio As String
    
    Private _Data As Date
    
    Private _Alumne As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Curs() As String
        Get
            Return Me._Curs
        End Get
        Set
            If ((String.Equals(Me._Curs, value) = false)) Then
                Me._Curs = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="Date NOT NULL")>  _
    Public Property Data() As Date
        Get
            Return Me._Data
        End Get
        Set
            If ((Me._Data = value)  _
                        = false) Then
                Me._Data = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If ((String.Equals(Me._Alumne, value) = false)) Then
                Me._Alumne = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaCursosResult
    
    Private _Id As String
    
    Private _Nom As String
    
    Private _Descripcio As String
    
    Private _DataInici As Date
    
    Private _DataFi As Date
    
    Private _TutorPrincipal As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set
            If ((String.Equals(Me._Id, value) = false)) Then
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
            If ((String.Equals(Me._Nom, value) = false)) Then
                Me._Nom = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataInici", DbType:="Date NOT NULL")>  _
    Public Property DataInici() As Date
        Get
            Return Me._DataInici
        End Get
        Set
            If ((Me._DataInici = value)  _
                        = false) Then
                Me._DataInici = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataFi", DbType:="Date NOT NULL")>  _
    Public Property DataFi() As Date
        Get
            Return Me._DataFi
        End Get
        Set
            If ((Me._DataFi = value)  _
                        = false) Then
                Me._DataFi = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TutorPrincipal", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property TutorPrincipal() As String
        Get
            Return Me._TutorPrincipal
        End Get
        Set
            If ((String.Equals(Me._TutorPrincipal, value) = false)) Then
                Me._TutorPrincipal = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaEventsResult
    
    Private _IdEvent As Integer
    
    Private _Descripcio As String
    
    Private _Data As Date
    
    Private _IdUsuari As String
    
    Private _Curs As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdEvent", DbType:="Int NOT NULL")>  _
    Public Property IdEvent() As Integer
        Get
            Return Me._IdEvent
        End Get
        Set
            If ((Me._IdEvent = value)  _
                        = false) Then
                Me._IdEvent = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="Date NOT NULL")>  _
    Public Property Data() As Date
        Get
            Return Me._Data
        End Get
        Set
            If ((Me._Data = value)  _
                        = false) Then
                Me._Data = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdUsuari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property IdUsuari() As String
        Get
            Return Me._IdUsuari
        End Get
        Set
            If ((String.Equals(Me._IdUsuari, value) = false)) Then
                Me._IdUsuari = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Curs() As String
        Get
            Return Me._Curs
        End Get
        Set
            If ((String.Equals(Me._Curs, value) = false)) Then
                Me._Curs = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaEvents_IdResult
    
    Private _IdEvent As Integer
    
    Private _Descripcio As String
    
    Private _Data As Date
    
    Private _IdUsuari As String
    
    Private _Curs As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdEvent", DbType:="Int NOT NULL")>  _
    Public Property IdEvent() As Integer
        Get
            Return Me._IdEvent
        End Get
        Set
            If ((Me._IdEvent = value)  _
                        = false) Then
                Me._IdEvent = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If ((String.Equals(Me._Descripcio, value) = false)) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="Date NOT NULL")>  _
    Public Property Data() As Date
        Get
            Return Me._Data
        End Get
        Set
            If ((Me._Data = value)  _
                        = false) Then
                Me._Data = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdUsuari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property IdUsuari() As String
        Get
            Return Me._IdUsuari
        End Get
        Set
            If ((String.Equals(Me._IdUsuari, value) = false)) Then
                Me._IdUsuari = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Curs() As String
        Get
            Return Me._Curs
        End Get
        Set
            If ((String.Equals(Me._Curs, value) = false)) Then
                Me._Curs = value
            End If
        End Set
    End Property
End Class

Public Class RetornaLlistaAlumnesCursResult
    
    Private _Alumne As String
    
    Private _Curs As String
    
    Private _Nota As String
    
    Private _Id As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If ((String.Equals(Me._Alumne, value) = false)) Then
                Me._Alumne = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Curs() As String
        Get
            Return Me._Curs
        End Get
        Set
            If ((String.Equals(Me._Curs, value) = false)) Then
                Me._Curs = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nota", DbType:="NChar(10)")>  _
    Public Property Nota() As String
        Get
            Return Me._Nota
        End Get
        Set
            If ((String.Equals(Me._Nota, value) = false)) Then
                Me._Nota = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me._Id = value
            End If
        End Set
    End Property
End Class
