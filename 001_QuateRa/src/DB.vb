' LINQ to SQL mappings between two database tables and entity classes. Perfil maps one optional
' text column of dbo.Perfils and raises no change events. Usuari maps each column of dbo.Usuari
' through a setter that raises PropertyChanging before the field is written and PropertyChanged
' after it, so listeners see each change in both phases. Usuari also links to one Autenticacio by
' Id = UserId and to many Curs by Id = TutorPrincipal. The association setter and the set
' callbacks keep the Usuari back-reference on the other entity in step.
Imports System.Data.Linq.Mapping

Namespace QuateRa
<Table(Name:="dbo.Perfils")> _
Partial Public Class Perfil

    ''' <summary>
    ''' The Column attribute names this field as Storage, so values loaded from the database are
    ''' written here directly and skip the property setter.
    ''' </summary>
    Private _Descripcio As String

    <Column(Storage:="_Descripcio", DbType:="NChar(15)")> _
    Public Property Descripcio() As String
        Get
            Return Me._Descripcio
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side, so setting the same value,
            ' including Nothing over Nothing, changes nothing.
            If (String.Equals(Me._Descripcio, value) = False) Then
                Me._Descripcio = value
            End If
        End Set
    End Property

End Class

End Namespace

Namespace QuateRa
<Table(Name:="dbo.Usuari")> _
Partial Public Class Usuari
    Implements Global.System.ComponentModel.INotifyPropertyChanging, Global.System.ComponentModel.INotifyPropertyChanged

    Private _Id As String

    Private _Nom As String

    Private _Cognoms As String

    Private _Direccio As String

    Private _Telefon As String

    Private _Email As String

    Private _DataAlta As Date

    Private _Estat As Integer

    Private _DataBaixa As Global.System.Nullable(Of Date)

    Private _MotiuBaixa As String

    Private _Perfil As String

    ''' <summary>
    ''' Holds the single related Autenticacio; until it is loaded or assigned,
    ''' HasLoadedOrAssignedValue stays False.
    ''' </summary>
    Private _Autenticacio As Global.System.Data.Linq.EntityRef(Of Autenticacio)

    Private _Curs As Global.System.Data.Linq.EntitySet(Of Curs)

    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' One shared instance with an empty property name serves every PropertyChanging event, so
    ''' those listeners are not told which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)

    Public Sub New()
        MyBase.New()
        ' EntityRef is a structure, so this resets it to its default: an empty reference with
        ' nothing loaded or assigned.
        Me._Autenticacio = CType(Nothing, Global.System.Data.Linq.EntityRef(Of Autenticacio))
        ' The two callbacks run when a Curs is added to or removed from this set, which lets the
        ' course's back-reference be kept in step.
        Me._Curs = New Global.System.Data.Linq.EntitySet(Of Curs)(AddressOf Me.attach_Curs, AddressOf Me.detach_Curs)
    End Sub

    ''' <summary>
    ''' Id is the primary key and cannot be NULL, so two users with the same Id cannot be stored.
    ''' </summary>
    <Column(Storage:="_Id", DbType:="NChar(9) NOT NULL", CanBeNull:=False, IsPrimaryKey:=True)> _
    Public Property Id() As String
        Get
            Return Me._Id
        End Get
        Set(ByVal value As String)
            ' Changing is raised before the field is written and Changed after it, so a listener
            ' sees the state both before and after the change.
            If (String.Equals(Me._Id, value) = False) Then
                Me.SendPropertyChanging()
                Me._Id = value
                Me.SendPropertyChanged("Id")
            End If
        End Set
    End Property

    <Column(Storage:="_Nom", DbType:="NChar(30) NOT NULL", CanBeNull:=False)> _
    Public Property Nom() As String
        Get
            Return Me._Nom
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Nom, value) = False) Then
                Me.SendPropertyChanging()
                Me._Nom = value
                Me.SendPropertyChanged("Nom")
            End If
        End Set
    End Property

    <Column(Storage:="_Cognoms", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property Cognoms() As String
        Get
            Return Me._Cognoms
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Cognoms, value) = False) Then
                Me.SendPropertyChanging()
                Me._Cognoms = value
                Me.SendPropertyChanged("Cognoms")
            End If
        End Set
    End Property

    <Column(Storage:="_Direccio", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property Direccio() As String
        Get
            Return Me._Direccio
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Direccio, value) = False) Then
                Me.SendPropertyChanging()
                Me._Direccio = value
                Me.SendPropertyChanged("Direccio")
            End If
        End Set
    End Property

    <Column(Storage:="_Telefon", DbType:="NChar(9)")> _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Telefon, value) = False) Then
                Me.SendPropertyChanging()
                Me._Telefon = value
                Me.SendPropertyChanged("Telefon")
            End If
        End Set
    End Property

    <Column(Storage:="_Email", DbType:="NChar(20) NOT NULL", CanBeNull:=False)> _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Email, value) = False) Then
                Me.SendPropertyChanging()
                Me._Email = value
                Me.SendPropertyChanged("Email")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type and the column is NOT NULL, so a user created without a date holds
    ''' Date's default value.
    ''' </summary>
    <Column(Storage:="_DataAlta", DbType:="Date NOT NULL")> _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set(ByVal value As Date)
            If ((Me._DataAlta = value) = False) Then
                Me.SendPropertyChanging()
                Me._DataAlta = value
                Me.SendPropertyChanged("DataAlta")
            End If
        End Set
    End Property

    <Column(Storage:="_Estat", DbType:="Int NOT NULL")> _
    Public Property Estat() As Integer
        Get
            Return Me._Estat
        End Get
        Set(ByVal value As Integer)
            If ((Me._Estat = value) = False) Then
                Me.SendPropertyChanging()
                Me._Estat = value
                Me.SendPropertyChanged("Estat")
            End If
        End Set
    End Property

    <Column(Storage:="_DataBaixa", DbType:="Date")> _
    Public Property DataBaixa() As Global.System.Nullable(Of Date)
        Get
            Return Me._DataBaixa
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            ' Nullable.Equals treats two empty values as equal, so setting Nothing over Nothing
            ' raises no events, while Nothing against any date counts as a change.
            If (Me._DataBaixa.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DataBaixa = value
                Me.SendPropertyChanged("DataBaixa")
            End If
        End Set
    End Property

    <Column(Storage:="_MotiuBaixa", DbType:="NChar(30)")> _
    Public Property MotiuBaixa() As String
        Get
            Return Me._MotiuBaixa
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._MotiuBaixa, value) = False) Then
                Me.SendPropertyChanging()
                Me._MotiuBaixa = value
                Me.SendPropertyChanged("MotiuBaixa")
            End If
        End Set
    End Property

    <Column(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=False)> _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Perfil, value) = False) Then
                Me.SendPropertyChanging()
                Me._Perfil = value
                Me.SendPropertyChanged("Perfil")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsForeignKey False means the key lives on the Autenticacio side in UserId; IsUnique makes
    ''' this a one-to-one link.
    ''' </summary>
    <Association(Name:="Usuari_Autenticacio", Storage:="_Autenticacio", ThisKey:="Id", OtherKey:="UserId", IsUnique:=True, IsForeignKey:=False)> _
    Public Property Autenticacio() As Autenticacio
        Get
            Return Me._Autenticacio.Entity
        End Get
        Set(ByVal value As Autenticacio)
            Dim previousValue As Autenticacio = Me._Autenticacio.Entity
            ' The setter also proceeds when nothing has been loaded or assigned yet, so a first
            ' assignment, even of Nothing, is recorded.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Autenticacio.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' The old authentication is unlinked from both ends before the new one is set, so
                ' it no longer points back at this user.
                If ((previousValue Is Nothing) = False) Then
                    Me._Autenticacio.Entity = Nothing
                    previousValue.Usuari = Nothing
                End If
                Me._Autenticacio.Entity = value
                ' Object.Equals(value, Nothing) is True only when value is Nothing, so the
                ' back-reference is set only for a real entity.
                If (Object.Equals(value, Nothing) = False) Then
                    value.Usuari = Me
                End If
                Me.SendPropertyChanged("Autenticacio")
            End If
        End Set
    End Property

    <Association(Name:="Usuari_Curs", Storage:="_Curs", ThisKey:="Id", OtherKey:="TutorPrincipal")> _
    Public Property Curs() As Global.System.Data.Linq.EntitySet(Of Curs)
        Get
            Return Me._Curs
        End Get
        Set(ByVal value As Global.System.Data.Linq.EntitySet(Of Curs))
            ' Assign copies the given items into the existing set instead of replacing the
            ' reference, so the attach and detach callbacks keep firing on the same instance.
            Me._Curs.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Overridable so a subclass can change how notification works; with no subscribers nothing is
    ''' raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Runs for each Curs added to the set, pointing it back at this user so both sides of the link
    ''' agree.
    ''' </summary>
    Private Sub attach_Curs(ByVal entity As Curs)
        Me.SendPropertyChanging()
        entity.Usuari = Me
    End Sub

    ''' <summary>
    ''' Runs for each Curs removed from the set and clears its back-reference to this user.
    ''' </summary>
    Private Sub detach_Curs(ByVal entity As Curs)
        Me.SendPropertyChanging()
        entity.Usuari = Nothing
    End Sub
End Class

End Namespace
