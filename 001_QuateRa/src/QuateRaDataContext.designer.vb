Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Reflection


Namespace QuateRa
<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="QuateRa")>  _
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
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouPerfil")>  _
	Public Function NouPerfil(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(15)")> ByVal descripcio As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), descripcio)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaPerfils")>  _
	Public Function RetornaLlistaPerfils() As ISingleResult(Of RetornaLlistaPerfilsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaPerfilsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaUsuariAutenticat")>  _
	Public Function RetornaUsuariAutenticat(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NomUsuari", DbType:="NChar(9)")> ByVal nomUsuari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Password", DbType:="NChar(10)")> ByVal password As String) As ISingleResult(Of RetornaUsuariAutenticatResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), nomUsuari, password)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUsuariAutenticatResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaUsuari")>  _
	Public Function RetornaUsuari(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="NChar(9)")> ByVal idUser As String) As ISingleResult(Of RetornaUsuariResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUsuariResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.Usuari_a_inactiu")>  _
	Public Function Usuari_a_inactiu(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaUsuari")>  _
	Public Function EliminaUsuari(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.Usuari_a_ACTIU")>  _
	Public Function Usuari_a_ACTIU(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaNoticia")>  _
	Public Function NovaNoticia(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Contingut", DbType:="Text")> ByVal contingut As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TextEnllac", DbType:="NChar(100)")> ByVal textEnllac As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Data", DbType:="Date")> ByVal data As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), contingut, textEnllac, perfil, data)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaNoticia")>  _
	Public Function RetornaNoticia(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaNoticiaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaNoticiaResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaNoticies")>  _
	Public Function RetornaLlistaNoticies() As ISingleResult(Of RetornaLlistaNoticiesResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaNoticiesResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaNoticia")>  _
	Public Function EliminaNoticia(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaNoticiesPerfil")>  _
	Public Function RetornaLlistaNoticiesPerfil(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String) As ISingleResult(Of RetornaLlistaNoticiesPerfilResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), perfil)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaNoticiesPerfilResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEventsCurs")>  _
	Public Function RetornaLlistaEventsCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Curs", DbType:="Int")> ByVal curs As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaEventsCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), curs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsCursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaFAQ")>  _
	Public Function NovaFAQ(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Pregunta", DbType:="Text")> ByVal pregunta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Resposta", DbType:="Text")> ByVal resposta As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), pregunta, resposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaFAQ")>  _
	Public Function EliminaFAQ(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaFAQ")>  _
	Public Function RetornaLlistaFAQ() As ISingleResult(Of RetornaLlistaFAQResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaFAQResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaFAQ_Id")>  _
	Public Function RetornaLlistaFAQ_Id(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaFAQ_IdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaFAQ_IdResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaNoticia")>  _
	Public Function ModificaNoticia(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Contingut", DbType:="Text")> ByVal contingut As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TextEnllac", DbType:="Text")> ByVal textEnllac As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataAlta", DbType:="Date")> ByVal dataAlta As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, contingut, textEnllac, dataAlta, perfil)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaFAQ")>  _
	Public Function ModificaFAQ(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Pregunta", DbType:="Text")> ByVal pregunta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Resposta", DbType:="Text")> ByVal resposta As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, pregunta, resposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaEvent")>  _
	Public Function EliminaEvent(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaTutors")>  _
	Public Function RetornaTutors() As ISingleResult(Of RetornaTutorsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaTutorsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouCurs")>  _
	Public Function NouCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="NChar(15)")> ByVal id As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TutorPrincipal", DbType:="NChar(9)")> ByVal tutorPrincipal As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataInici", DbType:="Date")> ByVal dataInici As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataFi", DbType:="Date")> ByVal dataFi As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, tutorPrincipal, dataInici, dataFi)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaCurs")>  _
	Public Function RetornaCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="NChar(15)")> ByVal id As String) As ISingleResult(Of RetornaCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaCursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaCurs")>  _
	Public Function ModificaCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="NChar(15)")> ByVal id As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TutorPrincipal", DbType:="NChar(9)")> ByVal tutorPrincipal As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataInici", DbType:="Date")> ByVal dataInici As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataFi", DbType:="Date")> ByVal dataFi As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, tutorPrincipal, dataInici, dataFi)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEventsUsuari")>  _
	Public Function RetornaLlistaEventsUsuari(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String) As ISingleResult(Of RetornaLlistaEventsUsuariResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsUsuariResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEventsMes")>  _
	Public Function RetornaLlistaEventsMes(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Inici", DbType:="Date")> ByVal inici As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Final", DbType:="Date")> ByVal final As System.Nullable(Of Date)) As ISingleResult(Of RetornaLlistaEventsMesResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari, inici, final)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsMesResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaCursos")>  _
	Public Function RetornaLlistaCursos() As ISingleResult(Of RetornaLlistaCursosResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaCursosResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouEvent")>  _
	Public Function NouEvent(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Curs", DbType:="NChar(15)")> ByVal curs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), descripcio, data, idUsuari, curs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEvents")>  _
	Public Function RetornaLlistaEvents() As ISingleResult(Of RetornaLlistaEventsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEvents_Id")>  _
	Public Function RetornaLlistaEvents_Id(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdEvent", DbType:="Int")> ByVal idEvent As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaEvents_IdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idEvent)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEvents_IdResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaEvent")>  _
	Public Function ModificaEvent(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Data", DbType:="Date")> ByVal data As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Curs", DbType:="NChar(15)")> ByVal curs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, descripcio, data, idUsuari, curs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaAlumnesCurs")>  _
	Public Function RetornaLlistaAlumnesCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaAlumnesCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaAlumnesCursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.AssignaAlumne_a_Curs")>  _
	Public Function AssignaAlumne_a_Curs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idAlumne, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EsborraAssignacioAlumne_a_curs")>  _
	Public Function EsborraAssignacioAlumne_a_curs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs, idAlumne)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.HistorialNouMissatge")>  _
	Public Function HistorialNouMissatge(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdMissatge", DbType:="Int")> ByVal idMissatge As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idMissatge, data, idUser)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.LlegeixMissatge")>  _
	Public Function LlegeixMissatge(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="User", DbType:="NChar(9)")> ByVal user As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, data, user)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouMissatge")>  _
	Public Function NouMissatge(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Remitent", DbType:="NChar(9)")> ByVal remitent As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Destinatari", DbType:="NChar(9)")> ByVal destinatari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Assumpte", DbType:="NChar(50)")> ByVal assumpte As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Cos", DbType:="Text")> ByVal cos As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), remitent, destinatari, assumpte, cos)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RecuperaHistorial")>  _
	Public Function RecuperaHistorial(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdMissatge", DbType:="Int")> ByVal idMissatge As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String) As ISingleResult(Of RecuperaHistorialResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idMissatge, idUser)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaHistorialResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RecuperaMissatge")>  _
	Public Function RecuperaMissatge(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RecuperaMissatgeResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaMissatgeResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RecuperaMissatgesEnviats")>  _
	Public Function RecuperaMissatgesEnviats(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String) As ISingleResult(Of RecuperaMissatgesEnviatsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaMissatgesEnviatsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RecuperaMissatgesRebuts")>  _
	Public Function RecuperaMissatgesRebuts(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUsuari", DbType:="NChar(9)")> ByVal idUsuari As String) As ISingleResult(Of RecuperaMissatgesRebutsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUsuari)
		Return CType(result.ReturnValue,ISingleResult(Of RecuperaMissatgesRebutsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ResponMissatge")>  _
	Public Function ResponMissatge(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Data", DbType:="DateTime")> ByVal data As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="User", DbType:="NChar(9)")> ByVal user As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, data, user)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaUltimIDMissatge")>  _
	Public Function RetornaUltimIDMissatge() As ISingleResult(Of RetornaUltimIDMissatgeResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUltimIDMissatgeResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ValidaPass")>  _
	Public Function ValidaPass(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Pass", DbType:="NChar(10)")> ByVal pass As String) As ISingleResult(Of ValidaPassResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser, pass)
		Return CType(result.ReturnValue,ISingleResult(Of ValidaPassResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ActualitzaPass")>  _
	Public Function ActualitzaPass(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdUser", DbType:="NChar(9)")> ByVal idUser As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Pass", DbType:="NChar(10)")> ByVal pass As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idUser, pass)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEventsTutor")>  _
	Public Function RetornaLlistaEventsTutor(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTutor", DbType:="NChar(9)")> ByVal idTutor As String) As ISingleResult(Of RetornaLlistaEventsTutorResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTutor)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsTutorResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaEventsMesTutor")>  _
	Public Function RetornaLlistaEventsMesTutor(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTutor", DbType:="NChar(9)")> ByVal idTutor As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Inici", DbType:="Date")> ByVal inici As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Final", DbType:="Date")> ByVal final As System.Nullable(Of Date)) As ISingleResult(Of RetornaLlistaEventsMesTutorResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTutor, inici, final)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaEventsMesTutorResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaCurs")>  _
	Public Function EliminaCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="NChar(15)")> ByVal id As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaCursosTutor")>  _
	Public Function RetornaLlistaCursosTutor(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTutor", DbType:="NChar(9)")> ByVal idTutor As String) As ISingleResult(Of RetornaLlistaCursosTutorResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTutor)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaCursosTutorResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaContinguts")>  _
	Public Function RetornaLlistaContinguts() As ISingleResult(Of RetornaLlistaContingutsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaContingutsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaContingut")>  _
	Public Function RetornaContingut(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaContingutResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaContingutResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaRecurs")>  _
	Public Function RetornaRecurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaRecursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaRecursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaRecursos")>  _
	Public Function RetornaLlistaRecursos() As ISingleResult(Of RetornaLlistaRecursosResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRecursosResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouContingut")>  _
	Public Function NouContingut(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouRecurs")>  _
	Public Function NouRecurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaRecurs")>  _
	Public Function ModificaRecurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaContingut")>  _
	Public Function ModificaContingut(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(50)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Descripcio", DbType:="NChar(50)")> ByVal descripcio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Ruta", DbType:="NChar(100)")> ByVal ruta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tipus", DbType:="NChar(10)")> ByVal tipus As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, descripcio, ruta, tipus)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.AssignaContingut")>  _
	Public Function AssignaContingut(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdContingut", DbType:="Int")> ByVal idContingut As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idContingut, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EsborraAssignacioContingut")>  _
	Public Function EsborraAssignacioContingut(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdContingut", DbType:="Int")> ByVal idContingut As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idContingut, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.AssignaRecurs")>  _
	Public Function AssignaRecurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdRecurs", DbType:="Int")> ByVal idRecurs As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idRecurs, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EsborraAssignacioRecurs")>  _
	Public Function EsborraAssignacioRecurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdRecurs", DbType:="Int")> ByVal idRecurs As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idRecurs, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouTest")>  _
	Public Function NouTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataAlta", DbType:="DateTime")> ByVal dataAlta As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), nom, dataAlta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaIdUltimaPregunta")>  _
	Public Function RetornaIdUltimaPregunta() As ISingleResult(Of RetornaIdUltimaPreguntaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaIdUltimaPreguntaResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaLlistaPregunta")>  _
	Public Function NovaLlistaPregunta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest, idPregunta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaPregunta")>  _
	Public Function NovaPregunta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TextPregunta", DbType:="Text")> ByVal textPregunta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Correcte", DbType:="Float")> ByVal correcte As System.Nullable(Of Double), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Incorrecte", DbType:="Float")> ByVal incorrecte As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), textPregunta, correcte, incorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaPreguntaId")>  _
	Public Function RetornaPreguntaId(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaPreguntaIdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaPreguntaIdResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaRespostaId")>  _
	Public Function RetornaRespostaId(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of RetornaRespostaIdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaRespostaIdResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaResposta")>  _
	Public Function NovaResposta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TextResposta", DbType:="Text")> ByVal textResposta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="Int")> ByVal esCorrecte As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), textResposta, esCorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaIdUltimaResposta")>  _
	Public Function RetornaIdUltimaResposta() As ISingleResult(Of RetornaIdUltimaRespostaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaIdUltimaRespostaResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaLlistaResposta")>  _
	Public Function NovaLlistaResposta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idPregunta, idResposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaPregunta")>  _
	Public Function ModificaPregunta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TextPregunta", DbType:="Text")> ByVal textPregunta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Correcte", DbType:="Float")> ByVal correcte As System.Nullable(Of Double), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Incorrecte", DbType:="Float")> ByVal incorrecte As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idPregunta, textPregunta, correcte, incorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaResposta")>  _
	Public Function ModificaResposta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="TextResposta", DbType:="Text")> ByVal textResposta As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="Int")> ByVal esCorrecte As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idResposta, textResposta, esCorrecte)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.AssignaTest_a_curs")>  _
	Public Function AssignaTest_a_curs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest, idCurs)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EsborraAssignacioTest")>  _
	Public Function EsborraAssignacioTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs, idTest)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaRecursosCurs")>  _
	Public Function RetornaLlistaRecursosCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaRecursosCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRecursosCursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaContingutsCurs")>  _
	Public Function RetornaLlistaContingutsCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaContingutsCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaContingutsCursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaCursosAlumne")>  _
	Public Function RetornaLlistaCursosAlumne(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String) As ISingleResult(Of RetornaLlistaCursosAlumneResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idAlumne)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaCursosAlumneResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NouResultatTest")>  _
	Public Function NouResultatTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Test", DbType:="Int")> ByVal test As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Curs", DbType:="NChar(15)")> ByVal curs As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Alumne", DbType:="NChar(9)")> ByVal alumne As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Realitzat", DbType:="Date")> ByVal realitzat As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Puntuacio", DbType:="Float")> ByVal puntuacio As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), test, curs, alumne, realitzat, puntuacio)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaUltimIDResultatTest")>  _
	Public Function RetornaUltimIDResultatTest() As ISingleResult(Of RetornaUltimIDResultatTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaUltimIDResultatTestResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ObtenirResultatsTest")>  _
	Public Function ObtenirResultatsTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of ObtenirResultatsTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of ObtenirResultatsTestResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaPreguntesTest")>  _
	Public Function RetornaLlistaPreguntesTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Test", DbType:="Int")> ByVal test As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaPreguntesTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), test)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaPreguntesTestResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaRespostesPregunta")>  _
	Public Function RetornaLlistaRespostesPregunta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Pregunta", DbType:="Int")> ByVal pregunta As System.Nullable(Of Integer)) As ISingleResult(Of RetornaLlistaRespostesPreguntaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), pregunta)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRespostesPreguntaResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ObtePreguntaDeResposta")>  _
	Public Function ObtePreguntaDeResposta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer)) As ISingleResult(Of ObtePreguntaDeRespostaResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idResposta)
		Return CType(result.ReturnValue,ISingleResult(Of ObtePreguntaDeRespostaResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaTestRealitzats")>  _
	Public Function RetornaLlistaTestRealitzats() As ISingleResult(Of RetornaLlistaTestRealitzatsResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestRealitzatsResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaTestRealitzatsAlumne")>  _
	Public Function RetornaLlistaTestRealitzatsAlumne(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdALumne", DbType:="NChar(9)")> ByVal idALumne As String) As ISingleResult(Of RetornaLlistaTestRealitzatsAlumneResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idALumne)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestRealitzatsAlumneResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.NovaRespostaEscollida")>  _
	Public Function NovaRespostaEscollida(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="ResultatTest", DbType:="Int")> ByVal resultatTest As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Resposta", DbType:="Int")> ByVal resposta As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="PuntsPerResposta", DbType:="Float")> ByVal puntsPerResposta As System.Nullable(Of Double)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), resultatTest, resposta, puntsPerResposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaRespostesEscollides")>  _
	Public Function RetornaLlistaRespostesEscollides(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String) As ISingleResult(Of RetornaLlistaRespostesEscollidesResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest, idAlumne)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaRespostesEscollidesResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.AssignaNota")>  _
	Public Function AssignaNota(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdAlumne", DbType:="NChar(9)")> ByVal idAlumne As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nota", DbType:="NChar(10)")> ByVal nota As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idAlumne, idCurs, nota)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.InsertaUsuario")>  _
	Public Function InsertaUsuario(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="NChar(9)")> ByVal id As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Cognoms", DbType:="NVarChar(50)")> ByVal cognoms As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Direccio", DbType:="NVarChar(50)")> ByVal direccio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Telefon", DbType:="NChar(9)")> ByVal telefon As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Email", DbType:="NChar(20)")> ByVal email As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataAlta", DbType:="Date")> ByVal dataAlta As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NomUsuari", DbType:="NChar(9)")> ByVal nomUsuari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Password", DbType:="NChar(10)")> ByVal password As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, cognoms, direccio, telefon, email, dataAlta, perfil, nomUsuari, password)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaTest")>  _
	Public Function EliminaTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaTest")>  _
	Public Function ModificaTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataAlta", DbType:="DateTime")> ByVal dataAlta As System.Nullable(Of Date)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, dataAlta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ObtenirTest")>  _
	Public Function ObtenirTest(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As ISingleResult(Of ObtenirTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,ISingleResult(Of ObtenirTestResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaTest_Id")>  _
	Public Function RetornaTest_Id(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdTest", DbType:="Int")> ByVal idTest As System.Nullable(Of Integer)) As ISingleResult(Of RetornaTest_IdResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idTest)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaTest_IdResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaTest")>  _
	Public Function RetornaLlistaTest() As ISingleResult(Of RetornaLlistaTestResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaTestCurs")>  _
	Public Function RetornaLlistaTestCurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdCurs", DbType:="NChar(15)")> ByVal idCurs As String) As ISingleResult(Of RetornaLlistaTestCursResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idCurs)
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaTestCursResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ModificaUsuari")>  _
	Public Function ModificaUsuari(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="NChar(9)")> ByVal id As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Nom", DbType:="NChar(30)")> ByVal nom As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Cognoms", DbType:="NVarChar(50)")> ByVal cognoms As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Direccio", DbType:="NVarChar(50)")> ByVal direccio As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Telefon", DbType:="NChar(9)")> ByVal telefon As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Email", DbType:="NChar(20)")> ByVal email As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="DataAlta", DbType:="Date")> ByVal dataAlta As System.Nullable(Of Date), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Perfil", DbType:="NChar(15)")> ByVal perfil As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NomUsuari", DbType:="NChar(9)")> ByVal nomUsuari As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Estat", DbType:="Int")> ByVal estat As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id, nom, cognoms, direccio, telefon, email, dataAlta, perfil, nomUsuari, estat)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.RetornaLlistaUsuaris")>  _
	Public Function RetornaLlistaUsuaris() As ISingleResult(Of RetornaLlistaUsuarisResult)
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo))
		Return CType(result.ReturnValue,ISingleResult(Of RetornaLlistaUsuarisResult))
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaContingut")>  _
	Public Function EliminaContingut(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaRecurs")>  _
	Public Function EliminaRecurs(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Id", DbType:="Int")> ByVal id As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), id)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaResposta")>  _
	Public Function EliminaResposta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdResposta", DbType:="Int")> ByVal idResposta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idResposta)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.EliminaPregunta")>  _
	Public Function EliminaPregunta(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="IdPregunta", DbType:="Int")> ByVal idPregunta As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me,CType(MethodInfo.GetCurrentMethod,MethodInfo), idPregunta)
		Return CType(result.ReturnValue,Integer)
	End Function
End Class
End Namespace
