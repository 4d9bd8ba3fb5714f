' Maps the dbo.Test table for LINQ to SQL, with each of the four properties bound to a column
' through its backing field. Each setter raises events only when the assigned value differs from
' the stored one. It raises PropertyChanging before writing the field and PropertyChanged with the
' property name afterwards, so a change tracker can capture the old value first.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.Web.UI.HtmlControls

Namespace QuateRa
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Test")> _
Partial Public Class Test
    Inherits Page
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' A single shared PropertyChangingEventArgs with an empty name is reused for every changing
    ''' notification, so these args never say which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _IdTest As Integer

    Private _Nom As String

    Private _DataAlta As Date

    Private _Actualitzat As Date

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    ''' <summary>
    ''' IdTest is the database-generated identity primary key; AutoSync.OnInsert copies the
    ''' generated value back into _IdTest after an insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set(ByVal value As Integer)
            ' Equal values skip both events, so assigning the same id again raises nothing.
            If ((_IdTest = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._IdTest = value
                Me.SendPropertyChanged("IdTest")
            End If

        End Set
    End Property

    ''' <summary>
    ''' NChar(30) is a fixed-width column, so values read back can carry trailing spaces up to 30
    ''' characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(30) NOT NULL", CanBeNull:=False)> _
    Public Property Nom() As String
        Get
            Return Me._Nom
        End Get
        Set(ByVal value As String)
            ' String.Equals compares Nothing on either side without throwing, so a first
            ' assignment over Nothing still notifies.
            If (String.Equals(_Nom, value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")> _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set(ByVal value As Date)
            If ((_DataAlta = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._DataAlta = value
                Me.SendPropertyChanged("DataAlta")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Actualitzat", DbType:="Date NOT NULL")> _
    Public Property Actualitzat() As Date
        Get
            Return Me._Actualitzat
        End Get
        Set(ByVal value As Date)
            If ((_Actualitzat = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._Actualitzat = value
                Me.SendPropertyChanged("Actualitzat")
            End If

        End Set
    End Property


    ''' <summary>
    ''' Called before the field is written; overridable so a derived class can change how the
    ''' notification is raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)

    End Sub

    ''' <summary>
    ''' Unlike the changing notification, each call builds new args carrying the specific property
    ''' name.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub

End Class
End Namespace
