' Maps rows of the dbo.Recurs table onto objects through LINQ to SQL attributes, with a
' database-generated integer key and four text columns stored in private fields. Each setter
' raises PropertyChanging, stores the value and raises PropertyChanged, but only when the new
' value differs from the current one. These notifications are the only signal that an object was
' edited, so writing the backing fields directly would hide changes from any tracker or bound
' view.
Namespace QuateRa
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Recurs")> _
Public Class Recur
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
    
    Private _Id As Integer
    
    Private _Nom As String
    
    Private _Ruta As String
    
    Private _Tipus As String
    
    Private _Descripcio As String
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Created once and reused for every notification to avoid an allocation per write. The name it
    ''' reports is always empty.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Id is the primary key and an IDENTITY column, filled in by the server. The AutoSync setting
    ''' refreshes _Id once the insert has run, so before then it holds 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                ' Raising the event before the assignment lets listeners snapshot the value that
                ' is about to be replaced.
                Me.SendPropertyChanging
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(50) NOT NULL", CanBeNull:=false)> _
    Public Property Nom() As String
        Get
            Return Me._Nom
        End Get
        Set
            ' Nom maps to a NOT NULL column with CanBeNull false, yet the setter itself accepts
            ' Nothing. A null is only rejected once the row is sent to the database.
            If (String.Equals(Me._Nom, value) = false) Then
                Me.SendPropertyChanging
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The comparison is ordinal and case-sensitive: changing "a" to "A" raises both events, while
    ''' assigning an equal string raises neither.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(100)")> _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Tipus", DbType:="NChar(10)")> _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")> _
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
    
    ''' <summary>
    ''' Overridable so a subclass can add to or replace how the pre-change notification is raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds a new PropertyChangedEventArgs on each call, carrying the exact property name passed
    ''' by the setter.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
