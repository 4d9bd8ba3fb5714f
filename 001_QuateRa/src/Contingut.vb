' Maps rows of the dbo.Contingut table onto objects through LINQ to SQL attributes, keeping an
' identity key and four text columns in the private fields named by each column's Storage setting.
' Each property setter first compares the new value with the stored one. Only when they differ
' does it raise PropertyChanging, write the field and then raise PropertyChanged with the
' property's name. Change tracking and data binding depend on these notifications, so edits from
' outside should go through the properties and not the fields.
Namespace QuateRa
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Contingut")> _
Public Class Contingut
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged
    
    Private _Id As Integer
    
    Private _Nom As String
    
    Private _Descripcio As String
    
    Private _Ruta As String
    
    Private _Tipus As String
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' One instance is shared by all objects and all properties, so PropertyChanging always carries
    ''' an empty property name. Listeners learn only that some value is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The database generates the key, and AutoSync.OnInsert copies it back into _Id after
    ''' insertion. Until then a new object reports the Integer default of 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set
            If ((Me._Id = value)  _
                        = false) Then
                ' The changing notification comes before the write so listeners can still read the
                ' old value. Raising it after the assignment would let a tracker record the new
                ' value as the original.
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
            ' String.Equals compares ordinally and treats two Nothing values as equal. Assigning
            ' Nothing over Nothing therefore raises no events.
            If (String.Equals(Me._Nom, value) = false) Then
                Me.SendPropertyChanging
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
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
    
    ''' <summary>
    ''' NChar(10) is fixed length, so SQL Server pads shorter values with spaces. A padded value
    ''' read back and an unpadded one assigned later compare unequal here and count as a change.
    ''' </summary>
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
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
