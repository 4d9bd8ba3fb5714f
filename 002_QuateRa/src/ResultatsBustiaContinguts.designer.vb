Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



''' <summary>
''' Holds one row returned by the procedure this type is mapped to. Property names and DbType
''' must match the procedure's columns, and nothing here writes back to the database.
''' </summary>
Public Class RecuperaHistorialResult
	
	Private _Id As Integer
	
	Private _Missatge As Integer
	
	Private _Accio As String
	
	Private _Data As Date
	
	Private _IdUsuari As String
	
	''' <summary>
	''' LINQ to SQL needs a parameterless constructor because it creates each row object first
	''' and then fills in its fields.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Storage names the private field, so LINQ to SQL writes _Id directly when it reads a row
	''' and the setter below does not run. Logic added to a setter is skipped for every loaded
	''' row.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")>  _
	Public Property Id() As Integer
		Get
			Return Me._Id
		End Get
		Set
			' This check only skips assigning an identical value. The class raises no change
			' events, so assigning unconditionally would behave the same.
			If ((Me._Id = value)  _
						= false) Then
				Me._Id = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Missatge", DbType:="Int NOT NULL")>  _
	Public Property Missatge() As Integer
		Get
			Return Me._Missatge
		End Get
		Set
			If ((Me._Missatge = value)  _
						= false) Then
				Me._Missatge = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' NChar(10) is fixed width, and SQL Server pads shorter values with spaces. A stored "abc"
	''' is read back as "abc" plus seven spaces, so trim before comparing with unpadded text.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Accio", DbType:="NChar(10) NOT NULL", CanBeNull:=false)>  _
	Public Property Accio() As String
		Get
			Return Me._Accio
		End Get
		Set
			' The shared String.Equals overload returns False instead of throwing when _Accio
			' is Nothing. The comparison is ordinal and case-sensitive, so trailing padding
			' makes two otherwise equal values differ.
			If (String.Equals(Me._Accio, value) = false) Then
				Me._Accio = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' = on Date compares ticks only. Two values with the same instant but a different Kind
	''' count as equal, so the assignment is skipped.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="DateTime NOT NULL")>  _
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
	
	''' <summary>
	''' There is no NOT NULL here, so IdUsuari is Nothing when the column is NULL. Otherwise it
	''' is padded to 9 characters.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdUsuari", DbType:="NChar(9)")>  _
	Public Property IdUsuari() As String
		Get
			Return Me._IdUsuari
		End Get
		Set
			If (String.Equals(Me._IdUsuari, value) = false) Then
				Me._IdUsuari = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' One row of a single-message result. Remitent and Destinatari are NOT NULL, while Assumpte
''' and Cos may be Nothing.
''' </summary>
Public Class RecuperaMissatgeResult
	
	Private _Id As Integer
	
	Private _Remitent As String
	
	Private _Destinatari As String
	
	Private _Assumpte As String
	
	Private _Cos As String
	
	Private _esNou As Integer
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Remitent", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property Remitent() As String
		Get
			Return Me._Remitent
		End Get
		Set
			If (String.Equals(Me._Remitent, value) = false) Then
				Me._Remitent = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Destinatari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property Destinatari() As String
		Get
			Return Me._Destinatari
		End Get
		Set
			If (String.Equals(Me._Destinatari, value) = false) Then
				Me._Destinatari = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable NChar(50) is Nothing for NULL and otherwise padded to 50 characters. A
	''' 10-character subject arrives with 40 trailing spaces.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Assumpte", DbType:="NChar(50)")>  _
	Public Property Assumpte() As String
		Get
			Return Me._Assumpte
		End Get
		Set
			If (String.Equals(Me._Assumpte, value) = false) Then
				Me._Assumpte = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' SQL Server cannot compare text columns for equality, so UpdateCheck.Never keeps Cos out
	''' of optimistic concurrency checks. Cos is Nothing when the column is NULL.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cos", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Cos() As String
		Get
			Return Me._Cos
		End Get
		Set
			If (String.Equals(Me._Cos, value) = false) Then
				Me._Cos = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' A non-nullable Integer mapped to Int NOT NULL: if the procedure ever returns NULL here,
	''' reading the row throws instead of producing 0.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_esNou", DbType:="Int NOT NULL")>  _
	Public Property esNou() As Integer
		Get
			Return Me._esNou
		End Get
		Set
			If ((Me._esNou = value)  _
						= false) Then
				Me._esNou = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Same columns as RecuperaMissatgeResult plus Nom, which is NChar(30) NOT NULL and padded to
''' 30 characters.
''' </summary>
Public Class RecuperaMissatgesEnviatsResult
	
	Private _Id As Integer
	
	Private _Remitent As String
	
	Private _Destinatari As String
	
	Private _Assumpte As String
	
	Private _Cos As String
	
	Private _esNou As Integer
	
	Private _Nom As String
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Remitent", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property Remitent() As String
		Get
			Return Me._Remitent
		End Get
		Set
			If (String.Equals(Me._Remitent, value) = false) Then
				Me._Remitent = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Destinatari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property Destinatari() As String
		Get
			Return Me._Destinatari
		End Get
		Set
			If (String.Equals(Me._Destinatari, value) = false) Then
				Me._Destinatari = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Assumpte", DbType:="NChar(50)")>  _
	Public Property Assumpte() As String
		Get
			Return Me._Assumpte
		End Get
		Set
			If (String.Equals(Me._Assumpte, value) = false) Then
				Me._Assumpte = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cos", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Cos() As String
		Get
			Return Me._Cos
		End Get
		Set
			If (String.Equals(Me._Cos, value) = false) Then
				Me._Cos = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_esNou", DbType:="Int NOT NULL")>  _
	Public Property esNou() As Integer
		Get
			Return Me._esNou
		End Get
		Set
			If ((Me._esNou = value)  _
						= false) Then
				Me._esNou = value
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
End Class

''' <summary>
''' Shares its layout with RecuperaMissatgesEnviatsResult. Changes to one procedure's columns do
''' not update the other class.
''' </summary>
Public Class RecuperaMissatgesRebutsResult
	
	Private _Id As Integer
	
	Private _Remitent As String
	
	Private _Destinatari As String
	
	Private _Assumpte As String
	
	Private _Cos As String
	
	Private _esNou As Integer
	
	Private _Nom As String
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Remitent", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property Remitent() As String
		Get
			Return Me._Remitent
		End Get
		Set
			If (String.Equals(Me._Remitent, value) = false) Then
				Me._Remitent = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Destinatari", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property Destinatari() As String
		Get
			Return Me._Destinatari
		End Get
		Set
			If (String.Equals(Me._Destinatari, value) = false) Then
				Me._Destinatari = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Assumpte", DbType:="NChar(50)")>  _
	Public Property Assumpte() As String
		Get
			Return Me._Assumpte
		End Get
		Set
			If (String.Equals(Me._Assumpte, value) = false) Then
				Me._Assumpte = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cos", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Cos() As String
		Get
			Return Me._Cos
		End Get
		Set
			If (String.Equals(Me._Cos, value) = false) Then
				Me._Cos = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_esNou", DbType:="Int NOT NULL")>  _
	Public Property esNou() As Integer
		Get
			Return Me._esNou
		End Get
		Set
			If ((Me._esNou = value)  _
						= false) Then
				Me._esNou = value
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
End Class

''' <summary>
''' The result is a single unnamed value, read from Column1 of the first row. An empty result
''' set yields no row at all, which differs from a row holding NULL.
''' </summary>
Public Class RetornaUltimIDMissatgeResult
	
	''' <summary>
	''' Nothing means the procedure returned SQL NULL. Check HasValue before reading Value,
	''' which throws InvalidOperationException when empty.
	''' </summary>
	Private _Column1 As System.Nullable(Of Decimal)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The procedure returns this column without a name, so Name is empty to match it. If the
	''' procedure gives the column an alias, Name must change to that alias or the value is not
	''' read. Decimal(38,0) allows values far beyond Integer.MaxValue (2,147,483,647), so CInt
	''' on a larger value throws OverflowException.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="", Storage:="_Column1", DbType:="Decimal(38,0)")>  _
	Public Property Column1() As System.Nullable(Of Decimal)
		Get
			Return Me._Column1
		End Get
		Set
			' Equals is used instead of = because = on two Nullable values yields Nothing when
			' either side is Nothing, and an If treats Nothing as False. Equals returns True
			' when both are Nothing and does not throw on an empty value.
			If (Me._Column1.Equals(value) = false) Then
				Me._Column1 = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' One row per matching account. Zero rows and one row are the cases callers can tell apart;
''' both columns are padded fixed-width text.
''' </summary>
Public Class ValidaPassResult
	
	Private _UserId As String
	
	Private _Password As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' UserId is NChar(9), like Remitent and Destinatari in the message results. Shorter values
	''' come back padded, so trim both sides before matching identifiers across these result
	''' types.
	''' </summary>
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
	
	''' <summary>
	''' Fixed-width NChar(10) means a 6-character value comes back with 4 trailing spaces. An
	''' exact String.Equals against unpadded input then returns False.
	''' </summary>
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
End Class

''' <summary>
''' Event row with a Date-only Data and padded Char(15) and NChar(9) identifiers.
''' </summary>
Public Class RetornaLlistaEventsTutorResult
	
	Private _Id As String
	
	Private _Descripcio As String
	
	Private _Data As Date
	
	Private _TutorPrincipal As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Char(15) is a non-Unicode fixed-width type. Ids shorter than 15 characters are padded
	''' with spaces, and characters outside the column's code page are not preserved.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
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
	
	''' <summary>
	''' Date has no time part, so Data always arrives with a time of midnight. Comparing it with
	''' DateTime.Now needs .Date on the other side.
	''' </summary>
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TutorPrincipal", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property TutorPrincipal() As String
		Get
			Return Me._TutorPrincipal
		End Get
		Set
			If (String.Equals(Me._TutorPrincipal, value) = false) Then
				Me._TutorPrincipal = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Same layout as RetornaLlistaEventsTutorResult. Both must be edited together if the event
''' columns change.
''' </summary>
Public Class RetornaLlistaEventsMesTutorResult
	
	Private _Id As String
	
	Private _Descripcio As String
	
	Private _Data As Date
	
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
			If (String.Equals(Me._Id, value) = false) Then
				Me._Id = value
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TutorPrincipal", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
	Public Property TutorPrincipal() As String
		Get
			Return Me._TutorPrincipal
		End Get
		Set
			If (String.Equals(Me._TutorPrincipal, value) = false) Then
				Me._TutorPrincipal = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Course row. Descripcio may be Nothing, and both dates are Date NOT NULL.
''' </summary>
Public Class RetornaLlistaCursosTutorResult
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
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
	
	''' <summary>
	''' DataInici and DataFi are both Date NOT NULL and are read at midnight. Nothing in this
	''' class checks that DataFi is on or after DataInici.
	''' </summary>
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
			If (String.Equals(Me._TutorPrincipal, value) = false) Then
				Me._TutorPrincipal = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Content row. Only Id and Nom are NOT NULL; Descripcio, Ruta and Tipus may be Nothing.
''' </summary>
Public Class RetornaLlistaContingutsResult
	
	Private _Id As Integer
	
	Private _Nom As String
	
	Private _Descripcio As String
	
	Private _Ruta As String
	
	Private _Tipus As String
	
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
	
	''' <summary>
	''' Nom is NChar(10) here but NChar(50) in RetornaLlistaContingutsCursResult. A name read
	''' through both shapes carries different padding.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(10) NOT NULL", CanBeNull:=false)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(50)")>  _
	Public Property Ruta() As String
		Get
			Return Me._Ruta
		End Get
		Set
			If (String.Equals(Me._Ruta, value) = false) Then
				Me._Ruta = value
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
				Me._Tipus = value
			End If
		End Set
	End Property
End Class

Public Class RetornaContingutResult
	
	Private _Id As Integer
	
	Private _Nom As String
	
	Private _Descripcio As String
	
	Private _Ruta As String
	
	Private _Tipus As String
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(10) NOT NULL", CanBeNull:=false)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(50)")>  _
	Public Property Ruta() As String
		Get
			Return Me._Ruta
		End Get
		Set
			If (String.Equals(Me._Ruta, value) = false) Then
				Me._Ruta = value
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
				Me._Tipus = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Resource row. Nom here is NChar(50), wider than Nom in the content results.
''' </summary>
Public Class RetornaRecursResult
	
	Private _Id As Integer
	
	Private _Nom As String
	
	Private _Descripcio As String
	
	Private _Ruta As String
	
	Private _Tipus As String
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descripcio", DbType:="NChar(50)")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(50)")>  _
	Public Property Ruta() As String
		Get
			Return Me._Ruta
		End Get
		Set
			If (String.Equals(Me._Ruta, value) = false) Then
				Me._Ruta = value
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
				Me._Tipus = value
			End If
		End Set
	End Property
End Class

Public Class RetornaLlistaRecursosResult
	
	Private _Id As Integer
	
	Private _Nom As String
	
	Private _Ruta As String
	
	Private _Tipus As String
	
	Private _Descripcio As String
	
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nom", DbType:="NChar(50) NOT NULL", CanBeNull:=false)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(50)")>  _
	Public Property Ruta() As String
		Get
			Return Me._Ruta
		End Get
		Set
			If (String.Equals(Me._Ruta, value) = false) Then
				Me._Ruta = value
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
				Me._Tipus = value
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
				Me._Descripcio = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Single unnamed Decimal(38,0) value. Nothing means the procedure returned NULL.
''' </summary>
Public Class RetornaIdUltimaPreguntaResult
	
	Private _Column1 As System.Nullable(Of Decimal)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The column has no name in the procedure's result, so Name stays empty. Decimal(38,0) can
	''' exceed the Integer range, so convert with a range check before using it as an Int key.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="", Storage:="_Column1", DbType:="Decimal(38,0)")>  _
	Public Property Column1() As System.Nullable(Of Decimal)
		Get
			Return Me._Column1
		End Get
		Set
			If (Me._Column1.Equals(value) = false) Then
				Me._Column1 = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Question row with two Float point values read as Double.
''' </summary>
Public Class RetornaPreguntaIdResult
	
	Private _Id As Integer
	
	Private _Text As String
	
	Private _PuntsRespostaCorrecte As Double
	
	Private _PuntsRespostaIncorrecte As Double
	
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
	
	''' <summary>
	''' Text NOT NULL cannot be compared in SQL Server, so UpdateCheck.Never leaves it out of
	''' concurrency checks. A NULL from the procedure fails the non-null mapping.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Text() As String
		Get
			Return Me._Text
		End Get
		Set
			If (String.Equals(Me._Text, value) = false) Then
				Me._Text = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Float maps to Double, so scores are binary fractions: 0.1 + 0.2 gives
	''' 0.30000000000000004. Round summed points before comparing totals.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PuntsRespostaCorrecte", DbType:="Float NOT NULL")>  _
	Public Property PuntsRespostaCorrecte() As Double
		Get
			Return Me._PuntsRespostaCorrecte
		End Get
		Set
			If ((Me._PuntsRespostaCorrecte = value)  _
						= false) Then
				Me._PuntsRespostaCorrecte = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PuntsRespostaIncorrecte", DbType:="Float NOT NULL")>  _
	Public Property PuntsRespostaIncorrecte() As Double
		Get
			Return Me._PuntsRespostaIncorrecte
		End Get
		Set
			If ((Me._PuntsRespostaIncorrecte = value)  _
						= false) Then
				Me._PuntsRespostaIncorrecte = value
			End If
		End Set
	End Property
End Class

Public Class RetornaRespostaIdResult
	
	Private _Id As Integer
	
	Private _Text As String
	
	Private _Correcte As Integer
	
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
	
	''' <summary>
	''' Like the question text, this is Text NOT NULL and excluded from concurrency checks,
	''' because text columns cannot be compared for equality.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Text() As String
		Get
			Return Me._Text
		End Get
		Set
			If (String.Equals(Me._Text, value) = false) Then
				Me._Text = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Correcte", DbType:="Int NOT NULL")>  _
	Public Property Correcte() As Integer
		Get
			Return Me._Correcte
		End Get
		Set
			If ((Me._Correcte = value)  _
						= false) Then
				Me._Correcte = value
			End If
		End Set
	End Property
End Class

Public Class RetornaIdUltimaRespostaResult
	
	Private _Column1 As System.Nullable(Of Decimal)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The column has no name in the result set, which is why Name is empty. A Decimal(38,0)
	''' value above 2,147,483,647 cannot be narrowed to Integer without overflow.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="", Storage:="_Column1", DbType:="Decimal(38,0)")>  _
	Public Property Column1() As System.Nullable(Of Decimal)
		Get
			Return Me._Column1
		End Get
		Set
			If (Me._Column1.Equals(value) = false) Then
				Me._Column1 = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Row of a course-resource result combining link columns (Recurs, Curs) with two Int ids and
''' the resource's fields.
''' </summary>
Public Class RetornaLlistaRecursosCursResult
	
	Private _Recurs As Integer
	
	Private _Curs As String
	
	Private _Id As Integer
	
	Private _Id1 As Integer
	
	Private _Nom As String
	
	Private _Ruta As String
	
	Private _Tipus As String
	
	Private _Descripcio As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Recurs", DbType:="Int NOT NULL")>  _
	Public Property Recurs() As Integer
		Get
			Return Me._Recurs
		End Get
		Set
			If ((Me._Recurs = value)  _
						= false) Then
				Me._Recurs = value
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
				Me._Curs = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Id and Id1 are separate Int NOT NULL columns in one row. Nothing in this class says
	''' which source each comes from, so check the procedure's select list before using either
	''' as a key.
	''' </summary>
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id1", DbType:="Int NOT NULL")>  _
	Public Property Id1() As Integer
		Get
			Return Me._Id1
		End Get
		Set
			If ((Me._Id1 = value)  _
						= false) Then
				Me._Id1 = value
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
				Me._Nom = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Ruta is NChar(100) here but NChar(50) in RetornaRecursResult and
	''' RetornaLlistaRecursosResult. The same path can arrive with different padding depending
	''' on which procedure supplied it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(100)")>  _
	Public Property Ruta() As String
		Get
			Return Me._Ruta
		End Get
		Set
			If (String.Equals(Me._Ruta, value) = false) Then
				Me._Ruta = value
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
				Me._Tipus = value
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
				Me._Descripcio = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Row of a course-content result combining Curs and Contingut with two Int ids and the
''' content's fields.
''' </summary>
Public Class RetornaLlistaContingutsCursResult
	
	Private _Curs As String
	
	Private _Contingut As Integer
	
	Private _Id As Integer
	
	Private _Id1 As Integer
	
	Private _Nom As String
	
	Private _Descripcio As String
	
	Private _Ruta As String
	
	Private _Tipus As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Curs", DbType:="Char(15) NOT NULL", CanBeNull:=false)>  _
	Public Property Curs() As String
		Get
			Return Me._Curs
		End Get
		Set
			If (String.Equals(Me._Curs, value) = false) Then
				Me._Curs = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contingut", DbType:="Int NOT NULL")>  _
	Public Property Contingut() As Integer
		Get
			Return Me._Contingut
		End Get
		Set
			If ((Me._Contingut = value)  _
						= false) Then
				Me._Contingut = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Id and Id1 are distinct Int columns of the same row. Confirm which one the procedure
	''' fills from which source before using either to look up a content item.
	''' </summary>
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id1", DbType:="Int NOT NULL")>  _
	Public Property Id1() As Integer
		Get
			Return Me._Id1
		End Get
		Set
			If ((Me._Id1 = value)  _
						= false) Then
				Me._Id1 = value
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
			If (String.Equals(Me._Descripcio, value) = false) Then
				Me._Descripcio = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Ruta is NChar(100) here but NChar(50) in RetornaContingutResult and
	''' RetornaLlistaContingutsResult, so trim before comparing paths taken from different
	''' result types.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ruta", DbType:="NChar(100)")>  _
	Public Property Ruta() As String
		Get
			Return Me._Ruta
		End Get
		Set
			If (String.Equals(Me._Ruta, value) = false) Then
				Me._Ruta = value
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
				Me._Tipus = value
			End If
		End Set
	End Property
End Class
