Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Reflection



<System.Data.Linq.Mapping.DatabaseAttribute(Name:="QuateRa")>  _
Public Class QuateRaDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
	Public Sub New()
		MyBase.New(Global.System.Configuration.ConfigurationManager.ConnectionStrings("QuateRaConnectionString").ConnectionString, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public ReadOnly Property Autenticacios() As System.Data.Linq.Table(Of Autenticacio)
		Get
			Return Me.GetTable(Of Autenticacio)
		End Get
	End Property
	
	Public ReadOnly Property Ajudas() As System.Data.Linq.Table(Of Ajuda)
		Get
			Return Me.GetTable(Of Ajuda)
		End Get
	End Property
	
	Public ReadOnly Property Curs() As System.Data.Linq.Table(Of Curs)
		Get
			Return Me.GetTable(Of Curs)
		End Get
	End Property
	
	Public ReadOnly Property EventCalendaris() As System.Data.Linq.Table(Of EventCalendari)
		Get
			Return Me.GetTable(Of EventCalendari)
		End Get
	End Property
	
	Public ReadOnly Property Noticies() As System.Data.Linq.Table(Of Noticies)
		Get
			Return Me.GetTable(Of Noticies)
		End Get
	End Property
	
	Public ReadOnly Property Perfils() As System.Data.Linq.Table(Of Perfil)
		Get
			Return Me.GetTable(Of Perfil)
		End Get
	End Property
	
	Public ReadOnly Property Usuaris() As System.Data.Linq.Table(Of Usuari)
		Get
			Return Me.GetTable(Of Usuari)
		End Get
	End Property
	
	Public ReadOnly Property Tests() As System.Data.Linq.Table(Of Test)
		Get
			Return Me.GetTable(Of Test)
		End Get
	End Property
	
	Public ReadOnly Property Continguts() As System.Data.Linq.Table(Of Contingut)
		Get
			Return Me.GetTable(Of Contingut)
		End Get
	End Property
	
	Public ReadOnly Property Recurs() As System.Data.Linq.Table(Of Recur)
		Get
			Return Me.GetTable(Of Recur)
		End Get
	End Property
	
	<[Function](Name:="dbo.NouPerfil")>  _
	Public Function NouPerfil(<Parameter(Name:="Descripcio", DbType:="NChar(15)")> ByVal descripcio As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), descripcio)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaPerfils")>  _
	Public Function RetornaLlistaPerfils() As ISingleResult(Of RetornaLlistaPerfilsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaPerfilsResult))
	End Function
	
	<[Function](Name:="dbo.RetornaUsuariAutenticat")>  _
	Public Function RetornaUsuariAutenticat(<Parameter(Name:="NomUsuari", DbType:="NChar(9)")> ByVal nomUsuari As String, <Parameter(Name:="Password", DbType:="NChar(10)")> ByVal password As String) As ISingleResult(Of RetornaUsuariAutenticatResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), nomUsuari, password)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUsuariAutenticatResult))
	End Function
	
	<[Function](Name:="dbo.RetornaUsuari")>  _
	Public Function RetornaUsuari(<Parameter(DbType:="NChar(9)")> ByVal idUser As String) As ISingleResult(Of RetornaUsuariResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUsuariResult))
	End Function
	
	<[Function](Name:="dbo.Usuari_a_inactiu")>  _
	Public Function Usuari_a_inactiu(<Parameter(DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaUsuari")>  _
	Public Function EliminaUsuari(<Parameter(DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.Usuari_a_ACTIU")>  _
	Public Function Usuari_a_ACTIU(<Parameter(DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.NovaNoticia")>  _
	Public Function NovaNoticia(<Parameter(Name:="Contingut", DbType:="Text")> ByVal contingut As String, <Parameter(Name:="TextEnllac", DbType:="NChar(100)")> ByVal textEnllac As String, <Parameter(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String, <Parameter(Name:="Data", DbType:="Date")> ByVal data As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), contingut, textEnllac, perfil, data)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaNoticia")>  _
	Public Function RetornaNoticia(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaNoticiaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaNoticiaResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaNoticies")>  _
	Public Function RetornaLlistaNoticies() As ISingleResult(Of RetornaLlistaNoticiesResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaNoticiesResult))
	End Function
	
	<[Function](Name:="dbo.EliminaNoticia")>  _
	Public Function EliminaNoticia(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaNoticiesPerfil")>  _
	Public Function RetornaLlistaNoticiesPerfil(<Parameter(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String) As ISingleResult(Of RetornaLlistaNoticiesPerfilResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), perfil)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaNoticiesPerfilResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEventsCurs")>  _
	Public Function RetornaLlistaEventsCurs(<Parameter(Name:="Curs", DbType:="Int")> ByVal curs As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaEventsCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), curs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsCursResult))
	End Function
	
	<[Function](Name:="dbo.NovaFAQ")>  _
	Public Function NovaFAQ(<Parameter(Name:="Pregunta", DbType:="Text")> ByVal pregunta As String, <Parameter(Name:="Resposta", DbType:="Text")> ByVal resposta As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), pregunta, resposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaFAQ")>  _
	Public Function EliminaFAQ(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaFAQ")>  _
	Public Function RetornaLlistaFAQ() As ISingleResult(Of RetornaLlistaFAQResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaFAQResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaFAQ_Id")>  _
	Public Function RetornaLlistaFAQ_Id(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaFAQ_IdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaFAQ_IdResult))
	End Function
	
	<[Function](Name:="dbo.ModificaNoticia")>  _
	Public Function ModificaNoticia(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Contingut", DbType:="Text")> ByVal contingut As String, <Parameter(Name:="TextEnllac", DbType:="Text")> ByVal textEnllac As String, <Parameter(Name:="DataAlta", DbType:="Date")> ByVal dataAlta As System.Nullable(Of Date), <Parameter(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, contingut, textEnllac, dataAlta, perfil)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ModificaFAQ")>  _
	Public Function ModificaFAQ(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Pregunta", DbType:="Text")> ByVal pregunta As String, <Parameter(Name:="Resposta", DbType:="Text")> ByVal resposta As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, pregunta, resposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaEvent")>  _
	Public Function EliminaEvent(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaTutors")>  _
	Public Function RetornaTutors() As ISingleResult(Of RetornaTutorsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaTutorsResult))
	End Function
	
	<[Function](Name:="dbo.NouCurs")>  _
	Public Function NouCurs(<Parameter(Name:="Id", DbType:="NChar(15)")> ByVal id As String, <Parameter(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="TutorPrincipal", DbType:="NChar(9)")> ByVal tutorPrincipal As String, <Parameter(Name:="DataInici", DbType:="Date")> ByVal dataInici As System.Nullable(Of Date), <Parameter(Name:="DataFi", DbType:="Date")> ByVal dataFi As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, tutorPrincipal, dataInici, dataFi)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaCurs")>  _
	Public Function RetornaCurs(<Parameter(Name:="Id", DbType:="NChar(15)")> ByVal id As String) As ISingleResult(Of RetornaCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaCursResult))
	End Function
	
	<[Function](Name:="dbo.ModificaCurs")>  _
	Public Function ModificaCurs(<Parameter(Name:="Id", DbType:="NChar(15)")> ByVal id As String, <Parameter(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="TutorPrincipal", DbType:="NChar(9)")> ByVal tutorPrincipal As String, <Parameter(Name:="DataInici", DbType:="Date")> ByVal dataInici As System.Nullable(Of Date), <Parameter(Name:="DataFi", DbType:="Date")> ByVal dataFi As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, tutorPrincipal, dataInici, dataFi)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEventsUsuari")>  _
	Public Function RetornaLlistaEventsUsuari(<Parameter(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String) As ISingleResult(Of RetornaLlistaEventsUsuariResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsUsuariResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEventsMes")>  _
	Public Function RetornaLlistaEventsMes(<Parameter(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String, <Parameter(Name:="Inici", DbType:="Date")> ByVal inici As System.Nullable(Of Date), <Parameter(Name:="Final", DbType:="Date")> ByVal final As System.Nullable(Of Date)) As ISingleResult(Of RetornaLlistaEventsMesResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari, inici, final)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsMesResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaCursos")>  _
	Public Function RetornaLlistaCursos() As ISingleResult(Of RetornaLlistaCursosResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaCursosResult))
	End Function
	
	<[Function](Name:="dbo.NouEvent")>  _
	Public Function NouEvent(<Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Parameter(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String, <Parameter(Name:="Curs", DbType:="NChar(15)")> ByVal curs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), descripcio, data, idUsuari, curs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEvents")>  _
	Public Function RetornaLlistaEvents() As ISingleResult(Of RetornaLlistaEventsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEvents_Id")>  _
	Public Function RetornaLlistaEvents_Id(<Parameter(Name:="IdEvent", DbType:="Int")> ByVal idEvent As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaEvents_IdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idEvent)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEvents_IdResult))
	End Function
	
	<[Function](Name:="dbo.ModificaEvent")>  _
	Public Function ModificaEvent(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="Data", DbType:="Date")> ByVal data As System.Nullable(Of Date), <Parameter(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String, <Parameter(Name:="Curs", DbType:="NChar(15)")> ByVal curs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, descripcio, data, idUsuari, curs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaAlumnesCurs")>  _
	Public Function RetornaLlistaAlumnesCurs(<Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaAlumnesCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaAlumnesCursResult))
	End Function
	
	<[Function](Name:="dbo.AssignaAlumne_a_Curs")>  _
	Public Function AssignaAlumne_a_Curs(<Parameter(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String, <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idAlumne, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EsborraAssignacioAlumne_a_curs")>  _
	Public Function EsborraAssignacioAlumne_a_curs(<Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String, <Parameter(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs, idAlumne)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.HistorialNouMissatge")>  _
	Public Function HistorialNouMissatge(<Parameter(Name:="IdMissatge", DbType:="Int")> ByVal idMissatge As System.Nullable(Of Integer), <Parameter(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Parameter(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idMissatge, data, idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.LlegeixMissatge")>  _
	Public Function LlegeixMissatge(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Parameter(Name:="User", DbType:="NChar(9)")> ByVal user As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, data, user)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.NouMissatge")>  _
	Public Function NouMissatge(<Parameter(Name:="Remitent", DbType:="NChar(9)")> ByVal remitent As String, <Parameter(Name:="Destinatari", DbType:="NChar(9)")> ByVal destinatari As String, <Parameter(Name:="Assumpte", DbType:="NChar(50)")> ByVal assumpte As String, <Parameter(Name:="Cos", DbType:="Text")> ByVal cos As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), remitent, destinatari, assumpte, cos)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RecuperaHistorial")>  _
	Public Function RecuperaHistorial(<Parameter(Name:="IdMissatge", DbType:="Int")> ByVal idMissatge As System.Nullable(Of Integer), <Parameter(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String) As ISingleResult(Of RecuperaHistorialResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idMissatge, idUser)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaHistorialResult))
	End Function
	
	<[Function](Name:="dbo.RecuperaMissatge")>  _
	Public Function RecuperaMissatge(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RecuperaMissatgeResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaMissatgeResult))
	End Function
	
	<[Function](Name:="dbo.RecuperaMissatgesEnviats")>  _
	Public Function RecuperaMissatgesEnviats(<Parameter(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String) As ISingleResult(Of RecuperaMissatgesEnviatsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaMissatgesEnviatsResult))
	End Function
	
	<[Function](Name:="dbo.RecuperaMissatgesRebuts")>  _
	Public Function RecuperaMissatgesRebuts(<Parameter(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String) As ISingleResult(Of RecuperaMissatgesRebutsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaMissatgesRebutsResult))
	End Function
	
	<[Function](Name:="dbo.ResponMissatge")>  _
	Public Function ResponMissatge(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Parameter(Name:="User", DbType:="NChar(9)")> ByVal user As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, data, user)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaUltimIDMissatge")>  _
	Public Function RetornaUltimIDMissatge() As ISingleResult(Of RetornaUltimIDMissatgeResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUltimIDMissatgeResult))
	End Function
	
	<[Function](Name:="dbo.ValidaPass")>  _
	Public Function ValidaPass(<Parameter(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String, <Parameter(Name:="Pass", DbType:="NChar(10)")> ByVal pass As String) As ISingleResult(Of ValidaPassResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser, pass)
		Return CType(result.ReturnValue,ISingleResult(Of ValidaPassResult))
	End Function
	
	<[Function](Name:="dbo.ActualitzaPass")>  _
	Public Function ActualitzaPass(<Parameter(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String, <Parameter(Name:="Pass", DbType:="NChar(10)")> ByVal pass As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser, pass)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEventsTutor")>  _
	Public Function RetornaLlistaEventsTutor(<Parameter(Name:="IdTutor", DbType:="NChar(9)")> ByVal idTutor As String) As ISingleResult(Of RetornaLlistaEventsTutorResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTutor)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsTutorResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaEventsMesTutor")>  _
	Public Function RetornaLlistaEventsMesTutor(<Parameter(Name:="IdTutor", DbType:="NChar(9)")> ByVal idTutor As String, <Parameter(Name:="Inici", DbType:="Date")> ByVal inici As System.Nullable(Of Date), <Parameter(Name:="Final", DbType:="Date")> ByVal final As System.Nullable(Of Date)) As ISingleResult(Of RetornaLlistaEventsMesTutorResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTutor, inici, final)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsMesTutorResult))
	End Function
	
	<[Function](Name:="dbo.EliminaCurs")>  _
	Public Function EliminaCurs(<Parameter(Name:="Id", DbType:="NChar(15)")> ByVal id As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaCursosTutor")>  _
	Public Function RetornaLlistaCursosTutor(<Parameter(Name:="IdTutor", DbType:="NChar(9)")> ByVal idTutor As String) As ISingleResult(Of RetornaLlistaCursosTutorResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTutor)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaCursosTutorResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaContinguts")>  _
	Public Function RetornaLlistaContinguts() As ISingleResult(Of RetornaLlistaContingutsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaContingutsResult))
	End Function
	
	<[Function](Name:="dbo.RetornaContingut")>  _
	Public Function RetornaContingut(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaContingutResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaContingutResult))
	End Function
	
	<[Function](Name:="dbo.RetornaRecurs")>  _
	Public Function RetornaRecurs(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaRecursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaRecursResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaRecursos")>  _
	Public Function RetornaLlistaRecursos() As ISingleResult(Of RetornaLlistaRecursosResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRecursosResult))
	End Function
	
	<[Function](Name:="dbo.NouContingut")>  _
	Public Function NouContingut(<Parameter(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Parameter(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.NouRecurs")>  _
	Public Function NouRecurs(<Parameter(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Parameter(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ModificaRecurs")>  _
	Public Function ModificaRecurs(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Parameter(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ModificaContingut")>  _
	Public Function ModificaContingut(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Parameter(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Parameter(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Parameter(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.AssignaContingut")>  _
	Public Function AssignaContingut(<Parameter(Name:="IdContingut", DbType:="Int")> ByVal idContingut As System.Nullable(Of Integer), <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idContingut, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EsborraAssignacioContingut")>  _
	Public Function EsborraAssignacioContingut(<Parameter(Name:="IdContingut", DbType:="Int")> ByVal idContingut As System.Nullable(Of Integer), <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idContingut, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.AssignaRecurs")>  _
	Public Function AssignaRecurs(<Parameter(Name:="IdRecurs", DbType:="Int")> ByVal idRecurs As System.Nullable(Of Integer), <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idRecurs, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EsborraAssignacioRecurs")>  _
	Public Function EsborraAssignacioRecurs(<Parameter(Name:="IdRecurs", DbType:="Int")> ByVal idRecurs As System.Nullable(Of Integer), <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idRecurs, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.NouTest")>  _
	Public Function NouTest(<Parameter(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Parameter(Name:="DataAlta", DbType:="DateTime")> ByVal dataAlta As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), nom, dataAlta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaIdUltimaPregunta")>  _
	Public Function RetornaIdUltimaPregunta() As ISingleResult(Of RetornaIdUltimaPreguntaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaIdUltimaPreguntaResult))
	End Function
	
	<[Function](Name:="dbo.NovaLlistaPregunta")>  _
	Public Function NovaLlistaPregunta(<Parameter(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer), <Parameter(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest, idPregunta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.NovaPregunta")>  _
	Public Function NovaPregunta(<Parameter(Name:="TextPregunta", DbType:="Text")> ByVal textPregunta As String, <Parameter(Name:="Correcte", DbType:="Float")> ByVal correcte As System.Nullable(Of Double), <Parameter(Name:="Incorrecte", DbType:="Float")> ByVal incorrecte As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), textPregunta, correcte, incorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaPreguntaId")>  _
	Public Function RetornaPreguntaId(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaPreguntaIdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaPreguntaIdResult))
	End Function
	
	<[Function](Name:="dbo.RetornaRespostaId")>  _
	Public Function RetornaRespostaId(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaRespostaIdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaRespostaIdResult))
	End Function
	
	<[Function](Name:="dbo.NovaResposta")>  _
	Public Function NovaResposta(<Parameter(Name:="TextResposta", DbType:="Text")> ByVal textResposta As String, <Parameter(DbType:="Int")> ByVal esCorrecte As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), textResposta, esCorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaIdUltimaResposta")>  _
	Public Function RetornaIdUltimaResposta() As ISingleResult(Of RetornaIdUltimaRespostaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaIdUltimaRespostaResult))
	End Function
	
	<[Function](Name:="dbo.NovaLlistaResposta")>  _
	Public Function NovaLlistaResposta(<Parameter(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer), <Parameter(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idPregunta, idResposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ModificaPregunta")>  _
	Public Function ModificaPregunta(<Parameter(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer), <Parameter(Name:="TextPregunta", DbType:="Text")> ByVal textPregunta As String, <Parameter(Name:="Correcte", DbType:="Float")> ByVal correcte As System.Nullable(Of Double), <Parameter(Name:="Incorrecte", DbType:="Float")> ByVal incorrecte As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idPregunta, textPregunta, correcte, incorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ModificaResposta")>  _
	Public Function ModificaResposta(<Parameter(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer), <Parameter(Name:="TextResposta", DbType:="Text")> ByVal textResposta As String, <Parameter(DbType:="Int")> ByVal esCorrecte As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idResposta, textResposta, esCorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.AssignaTest_a_curs")>  _
	Public Function AssignaTest_a_curs(<Parameter(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer), <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EsborraAssignacioTest")>  _
	Public Function EsborraAssignacioTest(<Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String, <Parameter(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs, idTest)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaRecursosCurs")>  _
	Public Function RetornaLlistaRecursosCurs(<Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaRecursosCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRecursosCursResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaContingutsCurs")>  _
	Public Function RetornaLlistaContingutsCurs(<Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaContingutsCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaContingutsCursResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaCursosAlumne")>  _
	Public Function RetornaLlistaCursosAlumne(<Parameter(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String) As ISingleResult(Of RetornaLlistaCursosAlumneResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idAlumne)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaCursosAlumneResult))
	End Function
	
	<[Function](Name:="dbo.NouResultatTest")>  _
	Public Function NouResultatTest(<Parameter(Name:="Test", DbType:="Int")> ByVal test As System.Nullable(Of Integer), <Parameter(Name:="Curs", DbType:="NChar(15)")> ByVal curs As String, <Parameter(Name:="Alumne", DbType:="NChar(9)")> ByVal alumne As String, <Parameter(Name:="Realitzat", DbType:="Date")> ByVal realitzat As System.Nullable(Of Date), <Parameter(Name:="Puntuacio", DbType:="Float")> ByVal puntuacio As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), test, curs, alumne, realitzat, puntuacio)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaUltimIDResultatTest")>  _
	Public Function RetornaUltimIDResultatTest() As ISingleResult(Of RetornaUltimIDResultatTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUltimIDResultatTestResult))
	End Function
	
	<[Function](Name:="dbo.ObtenirResultatsTest")>  _
	Public Function ObtenirResultatsTest(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of ObtenirResultatsTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of ObtenirResultatsTestResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaPreguntesTest")>  _
	Public Function RetornaLlistaPreguntesTest(<Parameter(Name:="Test", DbType:="Int")> ByVal test As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaPreguntesTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), test)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaPreguntesTestResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaRespostesPregunta")>  _
	Public Function RetornaLlistaRespostesPregunta(<Parameter(Name:="Pregunta", DbType:="Int")> ByVal pregunta As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaRespostesPreguntaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), pregunta)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRespostesPreguntaResult))
	End Function
	
	<[Function](Name:="dbo.ObtePreguntaDeResposta")>  _
	Public Function ObtePreguntaDeResposta(<Parameter(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer)) As ISingleResult(Of ObtePreguntaDeRespostaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idResposta)
		Return CType(result.ReturnValue,ISingleResult(Of ObtePreguntaDeRespostaResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaTestRealitzats")>  _
	Public Function RetornaLlistaTestRealitzats() As ISingleResult(Of RetornaLlistaTestRealitzatsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestRealitzatsResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaTestRealitzatsAlumne")>  _
	Public Function RetornaLlistaTestRealitzatsAlumne(<Parameter(Name:="IdALumne", DbType:="NChar(9)")> ByVal idALumne As String) As ISingleResult(Of RetornaLlistaTestRealitzatsAlumneResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idALumne)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestRealitzatsAlumneResult))
	End Function
	
	<[Function](Name:="dbo.NovaRespostaEscollida")>  _
	Public Function NovaRespostaEscollida(<Parameter(Name:="ResultatTest", DbType:="Int")> ByVal resultatTest As System.Nullable(Of Integer), <Parameter(Name:="Resposta", DbType:="Int")> ByVal resposta As System.Nullable(Of Integer), <Parameter(Name:="PuntsPerResposta", DbType:="Float")> ByVal puntsPerResposta As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), resultatTest, resposta, puntsPerResposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaRespostesEscollides")>  _
	Public Function RetornaLlistaRespostesEscollides(<Parameter(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer), <Parameter(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String) As ISingleResult(Of RetornaLlistaRespostesEscollidesResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest, idAlumne)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRespostesEscollidesResult))
	End Function
	
	<[Function](Name:="dbo.AssignaNota")>  _
	Public Function AssignaNota(<Parameter(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String, <Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String, <Parameter(Name:="Nota", DbType:="NChar(10)")> ByVal nota As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idAlumne, idCurs, nota)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.InsertaUsuario")>  _
	Public Function InsertaUsuario(<Parameter(Name:="Id", DbType:="NChar(9)")> ByVal id As String, <Parameter(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Parameter(Name:="Cognoms", DbType:="NVarChar(50)")> ByVal cognoms As String, <Parameter(Name:="Direccio", DbType:="NVarChar(50)")> ByVal direccio As String, <Parameter(Name:="Telefon", DbType:="NChar(9)")> ByVal telefon As String, <Parameter(Name:="Email", DbType:="NChar(20)")> ByVal email As String, <Parameter(Name:="DataAlta", DbType:="Date")> ByVal dataAlta As System.Nullable(Of Date), <Parameter(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String, <Parameter(Name:="NomUsuari", DbType:="NChar(9)")> ByVal nomUsuari As String, <Parameter(Name:="Password", DbType:="NChar(10)")> ByVal password As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, cognoms, direccio, telefon, email, dataAlta, perfil, nomUsuari, password)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaTest")>  _
	Public Function EliminaTest(<Parameter(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ModificaTest")>  _
	Public Function ModificaTest(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Parameter(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Parameter(Name:="DataAlta", DbType:="DateTime")> ByVal dataAlta As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, dataAlta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.ObtenirTest")>  _
	Public Function ObtenirTest(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of ObtenirTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of ObtenirTestResult))
	End Function
	
	<[Function](Name:="dbo.RetornaTest_Id")>  _
	Public Function RetornaTest_Id(<Parameter(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer)) As ISingleResult(Of RetornaTest_IdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaTest_IdResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaTest")>  _
	Public Function RetornaLlistaTest() As ISingleResult(Of RetornaLlistaTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestResult))
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaTestCurs")>  _
	Public Function RetornaLlistaTestCurs(<Parameter(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaTestCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestCursResult))
	End Function
	
	<[Function](Name:="dbo.ModificaUsuari")>  _
	Public Function ModificaUsuari(<Parameter(Name:="Id", DbType:="NChar(9)")> ByVal id As String, <Parameter(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Parameter(Name:="Cognoms", DbType:="NVarChar(50)")> ByVal cognoms As String, <Parameter(Name:="Direccio", DbType:="NVarChar(50)")> ByVal direccio As String, <Parameter(Name:="Telefon", DbType:="NChar(9)")> ByVal telefon As String, <Parameter(Name:="Email", DbType:="NChar(20)")> ByVal email As String, <Parameter(Name:="DataAlta", DbType:="Date")> ByVal dataAlta As System.Nullable(Of Date), <Parameter(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String, <Parameter(Name:="NomUsuari", DbType:="NChar(9)")> ByVal nomUsuari As String, <Parameter(Name:="Estat", DbType:="Int")> ByVal estat As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, cognoms, direccio, telefon, email, dataAlta, perfil, nomUsuari, estat)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.RetornaLlistaUsuaris")>  _
	Public Function RetornaLlistaUsuaris() As ISingleResult(Of RetornaLlistaUsuarisResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaUsuarisResult))
	End Function
	
	<[Function](Name:="dbo.EliminaContingut")>  _
	Public Function EliminaContingut(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaRecurs")>  _
	Public Function EliminaRecurs(<Parameter(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaResposta")>  _
	Public Function EliminaResposta(<Parameter(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idResposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<[Function](Name:="dbo.EliminaPregunta")>  _
	Public Function EliminaPregunta(<Parameter(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idPregunta)
		Return CType(result.ReturnValue,Integer)
	End Function
End Class
