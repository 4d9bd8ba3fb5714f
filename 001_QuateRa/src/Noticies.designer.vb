Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace QuateRa
	
	<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Noticies")>  _
	Partial Public Class Noticies
		Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
		
		Private _Id As Integer
		
		Private _Contingut As String
		
		Private _TextEnllac As String
		
		Private _Perfil As String
		
		Private _DataAlta As Date
		
		Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
		
		Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
		
		Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
		
		Public Sub New()
			MyBase.New
		End Sub
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
		
		<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contingut", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
		Public Property Contingut() As String
			Get
				Return Me._Contingut
			End Get
			Set
				If (String.Equals(Me._Contingut, value) = false) Then
					Me.SendPropertyChanging
					Me._Contingut = value
					Me.SendPropertyChanged("Contingut")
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
					Me.SendPropertyChanging
					Me._TextEnllac = value
					Me.SendPropertyChanged("TextEnllac")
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
		
		Protected Overridable Sub SendPropertyChanging()
			If ((Not (Me.PropertyChangingEvent) Is Nothing) _
						= true) Then
				RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
			End If
		End Sub
		
		Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
			If ((Not (Me.PropertyChangedEvent) Is Nothing) _
						= true) Then
				RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class
	
End Namespace
