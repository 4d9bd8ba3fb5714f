Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Autenticacio")>  _
Partial Public Class Autenticacio
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _UserId As String
	
	Private _NomUsuari As String
	
	Private _Password As String
	
	Private _Estat As Integer
	
	Private _Usuari As EntityRef(Of Usuari)
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnUserIdChanging(value As String)
   End Sub
   Partial Private Sub OnUserIdChanged()
   End Sub
   Partial Private Sub OnNomUsuariChanging(value As String)
   End Sub
   Partial Private Sub OnNomUsuariChanged()
   End Sub
   Partial Private Sub OnPasswordChanging(value As String)
   End Sub
   Partial Private Sub OnPasswordChanged()
   End Sub
   Partial Private Sub OnEstatChanging(value As Integer)
   End Sub
   Partial Private Sub OnEstatChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		Me._Usuari = CType(Nothing,EntityRef(Of Usuari))
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserId", DbType:="NChar(9) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property UserId() As String
		Get
			Return Me._UserId
		End Get
		Set
			If (String.Equals(Me._UserId, value) = false) Then
				If Me._Usuari.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnUserIdChanging(value)
				Me.SendPropertyChanging
				Me._UserId = value
				Me.SendPropertyChanged("UserId")
				Me.OnUserIdChanged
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
				Me.OnNomUsuariChanging(value)
				Me.SendPropertyChanging
				Me._NomUsuari = value
				Me.SendPropertyChanged("NomUsuari")
				Me.OnNomUsuariChanged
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
				Me.OnPasswordChanging(value)
				Me.SendPropertyChanging
				Me._Password = value
				Me.SendPropertyChanged("Password")
				Me.OnPasswordChanged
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
				Me.OnEstatChanging(value)
				Me.SendPropertyChanging
				Me._Estat = value
				Me.SendPropertyChanged("Estat")
				Me.OnEstatChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Usuari_Autenticacio", Storage:="_Usuari", ThisKey:="UserId", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property Usuari() As Usuari
		Get
			Return Me._Usuari.Entity
		End Get
		Set
			Dim previousValue As Usuari = Me._Usuari.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Usuari.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._Usuari.Entity = Nothing
					previousValue.Autenticacio = Nothing
				End If
				Me._Usuari.Entity = value
				If (Not (value) Is Nothing) Then
					value.Autenticacio = Me
					Me._UserId = value.Id
				Else
					Me._UserId = CType(Nothing,String)
				End If
				Me.SendPropertyChanged("Usuari")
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

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Ajuda")>  _
Partial Public Class Ajuda
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Integer
	
	Private _Pregunta As String
	
	Private _Resposta As String
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnIdChanging(value As Integer)
   End Sub
   Partial Private Sub OnIdChanged()
   End Sub
   Partial Private Sub OnPreguntaChanging(value As String)
   End Sub
   Partial Private Sub OnPreguntaChanged()
   End Sub
   Partial Private Sub OnRespostaChanging(value As String)
   End Sub
   Partial Private Sub OnRespostaChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Integer
		Get
			Return Me._Id
		End Get
		Set
			If ((Me._Id = value)  _
						= false) Then
				Me.OnIdChanging(value)
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
				Me.OnIdChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pregunta", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Pregunta() As String
		Get
			Return Me._Pregunta
		End Get
		Set
			If (String.Equals(Me._Pregunta, value) = false) Then
				Me.OnPreguntaChanging(value)
				Me.SendPropertyChanging
				Me._Pregunta = value
				Me.SendPropertyChanged("Pregunta")
				Me.OnPreguntaChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Resposta() As String
		Get
			Return Me._Resposta
		End Get
		Set
			If (String.Equals(Me._Resposta, value) = false) Then
				Me.OnRespostaChanging(value)
				Me.SendPropertyChanging
				Me._Resposta = value
				Me.SendPropertyChanged("Resposta")
				Me.OnRespostaChanged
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

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Curs")>  _
Partial Public Class Curs
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Id As String
	
	Private _Nom As String
	
	Private _Descripcio As String
	
	Private _DataInici As Date
	
	Private _DataFi As Date
	
	Private _TutorPrincipal As String
	
	Private _EventCalendaris As EntitySet(Of EventCalendari)
	
	Private _Usuari As EntityRef(Of Usuari)
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnIdChanging(value As String)
   End Sub
   Partial Private Sub OnIdChanged()
   End Sub
   Partial Private Sub OnNomChanging(value As String)
   End Sub
   Partial Private Sub OnNomChanged()
   End Sub
   Partial Private Sub OnDescripcioChanging(value As String)
   End Sub
   Partial Private Sub OnDescripcioChanged()
   End Sub
   Partial Private Sub OnDataIniciChanging(value As Date)
   End Sub
   Partial Private Sub OnDataIniciChanged()
   End Sub
   Partial Private Sub OnDataFiChanging(value As Date)
   End Sub
   Partial Private Sub OnDataFiChanged()
   End Sub
   Partial Private Sub OnTutorPrincipalChanging(value As String)
   End Sub
   Partial Private Sub OnTutorPrincipalChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		Me._EventCalendaris = New EntitySet(Of EventCalendari)(AddressOf Me.attach_EventCalendaris, AddressOf Me.detach_EventCalendaris)
		Me._Usuari = CType(Nothing,EntityRef(Of Usuari))
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Char(15) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property Id() As String
		Get
			Return Me._Id
		End Get
		Set
			If (String.Equals(Me._Id, value) = false) Then
				Me.OnIdChanging(value)
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
				Me.OnIdChanged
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
				Me.OnNomChanging(value)
				Me.SendPropertyChanging
				Me._Nom = value
				Me.SendPropertyChanged("Nom")
				Me.OnNomChanged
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
				Me.OnDescripcioChanging(value)
				Me.SendPropertyChanging
				Me._Descripcio = value
				Me.SendPropertyChanged("Descripcio")
				Me.OnDescripcioChanged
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
				Me.OnDataIniciChanging(value)
				Me.SendPropertyChanging
				Me._DataInici = value
				Me.SendPropertyChanged("DataInici")
				Me.OnDataIniciChanged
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
				Me.OnDataFiChanging(value)
				Me.SendPropertyChanging
				Me._DataFi = value
				Me.SendPropertyChanged("DataFi")
				Me.OnDataFiChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TutorPrincipal", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property TutorPrincipal() As String
		Get
			Return Me._TutorPrincipal
		End Get
		Set
			If (String.Equals(Me._TutorPrincipal, value) = false) Then
				If Me._Usuari.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnTutorPrincipalChanging(value)
				Me.SendPropertyChanging
				Me._TutorPrincipal = value
				Me.SendPropertyChanged("TutorPrincipal")
				Me.OnTutorPrincipalChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Curs_EventCalendari", Storage:="_EventCalendaris", ThisKey:="Id", OtherKey:="Curs")>  _
	Public Property EventCalendaris() As EntitySet(Of EventCalendari)
		Get
			Return Me._EventCalendaris
		End Get
		Set
			Me._EventCalendaris.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Usuari_Curs", Storage:="_Usuari", ThisKey:="TutorPrincipal", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property Usuari() As Usuari
		Get
			Return Me._Usuari.Entity
		End Get
		Set
			Dim previousValue As Usuari = Me._Usuari.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Usuari.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._Usuari.Entity = Nothing
					previousValue.Curs.Remove(Me)
				End If
				Me._Usuari.Entity = value
				If (Not (value) Is Nothing) Then
					value.Curs.Add(Me)
					Me._TutorPrincipal = value.Id
				Else
					Me._TutorPrincipal = CType(Nothing,String)
				End If
				Me.SendPropertyChanged("Usuari")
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
	
	Private Sub attach_EventCalendaris(ByVal entity As EventCalendari)
		Me.SendPropertyChanging
		entity.Curs1 = Me
	End Sub
	
	Private Sub detach_EventCalendaris(ByVal entity As EventCalendari)
		Me.SendPropertyChanging
		entity.Curs1 = Nothing
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.EventCalendari")>  _
Partial Public Class EventCalendari
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _IdEvent As Integer
	
	Private _Descripcio As String
	
	Private _Data As Date
	
	Private _Perfil As String
	
	Private _Curs As String
	
	Private _Cur As EntityRef(Of Curs)
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnIdEventChanging(value As Integer)
   End Sub
   Partial Private Sub OnIdEventChanged()
   End Sub
   Partial Private Sub OnDescripcioChanging(value As String)
   End Sub
   Partial Private Sub OnDescripcioChanged()
   End Sub
   Partial Private Sub OnDataChanging(value As Date)
   End Sub
   Partial Private Sub OnDataChanged()
   End Sub
   Partial Private Sub OnPerfilChanging(value As String)
   End Sub
   Partial Private Sub OnPerfilChanged()
   End Sub
   Partial Private Sub OnCursChanging(value As String)
   End Sub
   Partial Private Sub OnCursChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		Me._Cur = CType(Nothing,EntityRef(Of Curs))
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdEvent", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property IdEvent() As Integer
		Get
			Return Me._IdEvent
		End Get
		Set
			If ((Me._IdEvent = value)  _
						= false) Then
				Me.OnIdEventChanging(value)
				Me.SendPropertyChanging
				Me._IdEvent = value
				Me.SendPropertyChanged("IdEvent")
				Me.OnIdEventChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property Descripcio() As String
		Get
			Return Me._Descripcio
		End Get
		Set
			If (String.Equals(Me._Descripcio, value) = false) Then
				Me.OnDescripcioChanging(value)
				Me.SendPropertyChanging
				Me._Descripcio = value
				Me.SendPropertyChanged("Descripcio")
				Me.OnDescripcioChanged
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
				Me.OnDataChanging(value)
				Me.SendPropertyChanging
				Me._Data = value
				Me.SendPropertyChanged("Data")
				Me.OnDataChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15)")>  _
	Public Property Perfil() As String
		Get
			Return Me._Perfil
		End Get
		Set
			If (String.Equals(Me._Perfil, value) = false) Then
				Me.OnPerfilChanging(value)
				Me.SendPropertyChanging
				Me._Perfil = value
				Me.SendPropertyChanged("Perfil")
				Me.OnPerfilChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
	Public Property Curs() As String
		Get
			Return Me._Curs
		End Get
		Set
			If (String.Equals(Me._Curs, value) = false) Then
				If Me._Cur.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnCursChanging(value)
				Me.SendPropertyChanging
				Me._Curs = value
				Me.SendPropertyChanged("Curs")
				Me.OnCursChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Curs_EventCalendari", Storage:="_Cur", ThisKey:="Curs", OtherKey:="Id", IsForeignKey:=true)>  _
	Public Property Curs1() As Curs
		Get
			Return Me._Cur.Entity
		End Get
		Set
			Dim previousValue As Curs = Me._Cur.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Cur.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If (Not (previousValue) Is Nothing) Then
					Me._Cur.Entity = Nothing
					previousValue.EventCalendaris.Remove(Me)
				End If
				Me._Cur.Entity = value
				If (Not (value) Is Nothing) Then
					value.EventCalendaris.Add(Me)
					Me._Curs = value.Id
				Else
					Me._Curs = CType(Nothing,String)
				End If
				Me.SendPropertyChanged("Curs1")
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

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Noticies")>  _
Partial Public Class Noticies
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Id As Integer
	
	Private _Contingut As String
	
	Private _TextEnllac As String
	
	Private _Perfil As String
	
	Private _DataAlta As Date
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnIdChanging(value As Integer)
   End Sub
   Partial Private Sub OnIdChanged()
   End Sub
   Partial Private Sub OnContingutChanging(value As String)
   End Sub
   Partial Private Sub OnContingutChanged()
   End Sub
   Partial Private Sub OnTextEnllacChanging(value As String)
   End Sub
   Partial Private Sub OnTextEnllacChanged()
   End Sub
   Partial Private Sub OnPerfilChanging(value As String)
   End Sub
   Partial Private Sub OnPerfilChanged()
   End Sub
   Partial Private Sub OnDataAltaChanging(value As Date)
   End Sub
   Partial Private Sub OnDataAltaChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property Id() As Integer
		Get
			Return Me._Id
		End Get
		Set
			If ((Me._Id = value)  _
						= false) Then
				Me.OnIdChanging(value)
				Me.SendPropertyChanging
				Me._Id = value
				Me.SendPropertyChanged("Id")
				Me.OnIdChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contingut", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Contingut() As String
		Get
			Return Me._Contingut
		End Get
		Set
			If (String.Equals(Me._Contingut, value) = false) Then
				Me.OnContingutChanging(value)
				Me.SendPropertyChanging
				Me._Contingut = value
				Me.SendPropertyChanged("Contingut")
				Me.OnContingutChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TextEnllac", DbType:="NChar(100) NOT NULL", CanBeNull:=false)>  _
	Public Property TextEnllac() As String
		Get
			Return Me._TextEnllac
		End Get
		Set
			If (String.Equals(Me._TextEnllac, value) = false) Then
				Me.OnTextEnllacChanging(value)
				Me.SendPropertyChanging
				Me._TextEnllac = value
				Me.SendPropertyChanged("TextEnllac")
				Me.OnTextEnllacChanged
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
				Me.OnPerfilChanging(value)
				Me.SendPropertyChanging
				Me._Perfil = value
				Me.SendPropertyChanged("Perfil")
				Me.OnPerfilChanged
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
				Me.OnDataAltaChanging(value)
				Me.SendPropertyChanging
				Me._DataAlta = value
				Me.SendPropertyChanged("DataAlta")
				Me.OnDataAltaChanged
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

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Perfils")>  _
Partial Public Class Perfil
	
	Private _Descripcio As String
	
   #Region "Extensibility Method Definitions"
   Partial Private Sub OnLoaded()
   End Sub
   Partial Private Sub OnValidate(action As System.Data.Linq.ChangeAction)
   End Sub
   Partial Private Sub OnCreated()
   End Sub
   Partial Private Sub OnDescripcioChanging(value As String)
   End Sub
   Partial Private Sub OnDescripcioChanged()
   End Sub
   #End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(15)")>  _
	Public Property Descripcio() As String
		Get
			Return Me._Descripcio
		End Get
		Set
			If (String.Equals(Me._Descripcio, value) = false) Then
				Me.OnDescripcioChanging(value)
				Me._Descripcio = value
				Me.OnDescripcioChanged
			End If
		End Set
	End Property
End Class
