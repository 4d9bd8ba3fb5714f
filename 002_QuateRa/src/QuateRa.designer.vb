Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Table(Name:="dbo.Usuari")>  _
Public Class Usuari
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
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
    
    Private _Autenticacio As EntityRef(Of Autenticacio)
    
    Private _Curs As EntitySet(Of Curs)
    
    Public Sub New()
        MyBase.New
        Me._Autenticacio = CType(Nothing,EntityRef(Of Autenticacio))
        Me._Curs = New EntitySet(Of Curs)(AddressOf Me.attach_Curs, AddressOf Me.detach_Curs)
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="NChar(9) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set
            If (String.Equals(Me._Id, value) = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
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
                Me.SendPropertyChanging
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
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
                Me.SendPropertyChanging
                Me._Cognoms = value
                Me.SendPropertyChanged("Cognoms")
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
                Me.SendPropertyChanging
                Me._Direccio = value
                Me.SendPropertyChanged("Direccio")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telefon", DbType:="NChar(9)")>  _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set
            If (String.Equals(Me._Telefon, value) = false) Then
                Me.SendPropertyChanging
                Me._Telefon = value
                Me.SendPropertyChanged("Telefon")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If (String.Equals(Me._Email, value) = false) Then
                Me.SendPropertyChanging
                Me._Email = value
                Me.SendPropertyChanged("Email")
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
                Me.SendPropertyChanging
                Me._DataAlta = value
                Me.SendPropertyChanged("DataAlta")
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
                Me.SendPropertyChanging
                Me._Estat = value
                Me.SendPropertyChanged("Estat")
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
                Me.SendPropertyChanging
                Me._DataBaixa = value
                Me.SendPropertyChanged("DataBaixa")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MotiuBaixa", DbType:="NChar(30)")>  _
    Public Property MotiuBaixa() As String
        Get
            Return Me._MotiuBaixa
        End Get
        Set
            If (String.Equals(Me._MotiuBaixa, value) = false) Then
                Me.SendPropertyChanging
                Me._MotiuBaixa = value
                Me.SendPropertyChanged("MotiuBaixa")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If (String.Equals(Me._Perfil, value) = false) Then
                Me.SendPropertyChanging
                Me._Perfil = value
                Me.SendPropertyChanged("Perfil")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Usuari_Autenticacio", Storage:="_Autenticacio", ThisKey:="Id", OtherKey:="UserId", IsUnique:=true, IsForeignKey:=false)>  _
    Public Property Autenticacio() As Autenticacio
        Get
            Return Me._Autenticacio.Entity
        End Get
        Set
            Dim previousValue As Autenticacio = Me._Autenticacio.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Autenticacio.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._Autenticacio.Entity = Nothing
                    previousValue.Usuari = Nothing
                End If
                Me._Autenticacio.Entity = value
                If (Not (value) Is Nothing) Then
                    value.Usuari = Me
                End If
                Me.SendPropertyChanged("Autenticacio")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Usuari_Curs", Storage:="_Curs", ThisKey:="Id", OtherKey:="TutorPrincipal")>  _
    Public Property Curs() As EntitySet(Of Curs)
        Get
            Return Me._Curs
        End Get
        Set
            Me._Curs.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_Curs(ByVal entity As Curs)
        Me.SendPropertyChanging
        entity.Usuari = Me
    End Sub
    
    Private Sub detach_Curs(ByVal entity As Curs)
        Me.SendPropertyChanging
        entity.Usuari = Nothing
    End Sub
End Class

<Table(Name:="dbo.Test")>  _
Public Class Test
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _IdTest As Integer
    
    Private _Nom As String
    
    Private _DataAlta As Date
    
    Private _Actualitzat As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set
            If ((Me._IdTest = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._IdTest = value
                Me.SendPropertyChanged("IdTest")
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
                Me.SendPropertyChanging
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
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
                Me.SendPropertyChanging
                Me._DataAlta = value
                Me.SendPropertyChanged("DataAlta")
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
                Me.SendPropertyChanging
                Me._Actualitzat = value
                Me.SendPropertyChanged("Actualitzat")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<Table(Name:="dbo.Contingut")>  _
Public Class Contingut
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Integer
    
    Private _Nom As String
    
    Private _Descripcio As String
    
    Private _Ruta As String
    
    Private _Tipus As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Nom() As String
        Get
            Return Me._Nom
        End Get
        Set
            If (String.Equals(Me._Nom, value) = false) Then
                Me.SendPropertyChanging
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If (String.Equals(Me._Descripcio, value) = false) Then
                Me.SendPropertyChanging
                Me._Descripcio = value
                Me.SendPropertyChanged("Descripcio")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(100)")>  _
    Public Property Ruta() As String
        Get
            Return Me._Ruta
        End Get
        Set
            If (String.Equals(Me._Ruta, value) = false) Then
                Me.SendPropertyChanging
                Me._Ruta = value
                Me.SendPropertyChanged("Ruta")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Tipus", DbType:="NChar(10)")>  _
    Public Property Tipus() As String
        Get
            Return Me._Tipus
        End Get
        Set
            If (String.Equals(Me._Tipus, value) = false) Then
                Me.SendPropertyChanging
                Me._Tipus = value
                Me.SendPropertyChanged("Tipus")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<Table(Name:="dbo.Recurs")>  _
Public Class Recur
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Id As Integer
    
    Private _Nom As String
    
    Private _Ruta As String
    
    Private _Tipus As String
    
    Private _Descripcio As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Nom() As String
        Get
            Return Me._Nom
        End Get
        Set
            If (String.Equals(Me._Nom, value) = false) Then
                Me.SendPropertyChanging
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(100)")>  _
    Public Property Ruta() As String
        Get
            Return Me._Ruta
        End Get
        Set
            If (String.Equals(Me._Ruta, value) = false) Then
                Me.SendPropertyChanging
                Me._Ruta = value
                Me.SendPropertyChanged("Ruta")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Tipus", DbType:="NChar(10)")>  _
    Public Property Tipus() As String
        Get
            Return Me._Tipus
        End Get
        Set
            If (String.Equals(Me._Tipus, value) = false) Then
                Me.SendPropertyChanging
                Me._Tipus = value
                Me.SendPropertyChanged("Tipus")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If (String.Equals(Me._Descripcio, value) = false) Then
                Me.SendPropertyChanging
                Me._Descripcio = value
                Me.SendPropertyChanged("Descripcio")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

Public Class RetornaLlistaPerfilsResult
    
    Private _Descripcio As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(15)")>  _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set
            If (String.Equals(Me._Descripcio, value) = false) Then
                Me._Descripcio = value
            End If
        End Set
    End Property
End Class

Public Class RetornaUsuariAutenticatResult
    
    Private _UserId As String
    
    Private _NomUsuari As String
    
    Private _Password As String
    
    Private _Estat As Integer
    
    Private _Id As String
    
    Private _Nom As String
    
    Private _Cognoms As String
    
    Private _Direccio As String
    
    Private _Telefon As String
    
    Private _Email As String
    
    Private _DataAlta As Date
    
    Private _Estat1 As Integer
    
    Private _DataBaixa As System.Nullable(Of Date)
    
    Private _MotiuBaixa As String
    
    Private _Perfil As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserId", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property UserId() As String
        Get
            Return Me._UserId
        End Get
        Set
            If (String.Equals(Me._UserId, value) = false) Then
                Me._UserId = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NomUsuari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property NomUsuari() As String
        Get
            Return Me._NomUsuari
        End Get
        Set
            If (String.Equals(Me._NomUsuari, value) = false) Then
                Me._NomUsuari = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Password", DbType:="NChar(10) NOT NULL", CanBeNull:=false)>  _
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set
            If (String.Equals(Me._Password, value) = false) Then
                Me._Password = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Estat1", DbType:="Int NOT NULL")>  _
    Public Property Estat1() As Integer
        Get
            Return Me._Estat1
        End Get
        Set
            If ((Me._Estat1 = value)  _
                        = false) Then
                Me._Estat1 = value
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
            If (String.Equals(Me._MotiuBaixa, value) = false) Then
                Me._MotiuBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(10) NOT NULL", CanBeNull:=false)>  _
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
