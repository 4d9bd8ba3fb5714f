Namespace QuateRa.Resources

    '''<summary>
    '''  A class of locale-independent strongly typed resource.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "10.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Missatges

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.Missatges", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property Avis_PaginaAltaUsuari_DescripcioBuida() As String
            Get
                Return ResourceManager.GetString("Avis_PaginaAltaUsuari_DescripcioBuida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_ContingutCurs_CarregaResultatCerca() As String
            Get
                Return ResourceManager.GetString("Error_ContingutCurs_CarregaResultatCerca", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorAjudaBD_EliminaFAQ() As String
            Get
                Return ResourceManager.GetString("Error_GestorAjudaBD_EliminaFAQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorAjudaBD_ModificaFAQ() As String
            Get
                Return ResourceManager.GetString("Error_GestorAjudaBD_ModificaFAQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorAjudaBD_NovaFAQ() As String
            Get
                Return ResourceManager.GetString("Error_GestorAjudaBD_NovaFAQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorAjudaBD_RetornaFAQ() As String
            Get
                Return ResourceManager.GetString("Error_GestorAjudaBD_RetornaFAQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorBustiaBD() As String
            Get
                Return ResourceManager.GetString("Error_GestorBustiaBD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCalendariBD_EliminaEvent() As String
            Get
                Return ResourceManager.GetString("Error_GestorCalendariBD_EliminaEvent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCalendariBD_ModificaEvent() As String
            Get
                Return ResourceManager.GetString("Error_GestorCalendariBD_ModificaEvent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCalendariBD_NouEvent() As String
            Get
                Return ResourceManager.GetString("Error_GestorCalendariBD_NouEvent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCalendariBD_RetornaLlistaEvents() As String
            Get
                Return ResourceManager.GetString("Error_GestorCalendariBD_RetornaLlistaEvents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_AfegirRespostaEscollida() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_AfegirRespostaEscollida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_AfegirResultatTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_AfegirResultatTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaAlumne() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_AssignaAlumne", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaContingut() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_AssignaContingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaNota() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_AssignaNota", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_AssignaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ComprovaTestRealitzat() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ComprovaTestRealitzat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaAssignacioAlumne() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaAssignacioAlumne", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaAssignacioContingut() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaAssignacioContingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaAssignacioTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaAssignacioTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaContingut() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaContingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaPregunta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaPregunta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaRecurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaRecurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaResposta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaResposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_EliminaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaContingut() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ModificaContingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ModificaCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaPregunta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ModificaPregunta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaRecurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ModificaRecurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaResposta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ModificaResposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ModificaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_NouContingut() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_NouContingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_NouCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_NouCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_NouRecurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_NouRecurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_NouTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_NouTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_NovaResposta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_NovaResposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaContingut() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaContingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaAlumnesCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaAlumnesCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaContingutsCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaContingutsCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaPreguntesTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaPreguntesTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaRecursosCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaRecursosCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaRespostesEscollides() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaRespostesEscollides", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaRespostesPregunta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaRespostesPregunta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaTestCurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaTestCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaNomTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaNomTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaNotaAlumne() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaNotaAlumne", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaPreguntaId() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaPreguntaId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaRecurs() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaRecurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaRespostaId() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaRespostaId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaTest() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_RetornaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorCursosBD_ValorResposta() As String
            Get
                Return ResourceManager.GetString("Error_GestorCursosBD_ValorResposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorNoticiesBD_EliminaNoticia() As String
            Get
                Return ResourceManager.GetString("Error_GestorNoticiesBD_EliminaNoticia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorNoticiesBD_ModificaNoticia() As String
            Get
                Return ResourceManager.GetString("Error_GestorNoticiesBD_ModificaNoticia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorNoticiesBD_NovaNoticia() As String
            Get
                Return ResourceManager.GetString("Error_GestorNoticiesBD_NovaNoticia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorNoticiesBD_RetornaLlistaNoticies() As String
            Get
                Return ResourceManager.GetString("Error_GestorNoticiesBD_RetornaLlistaNoticies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorNoticiesBD_RetornaNoticia() As String
            Get
                Return ResourceManager.GetString("Error_GestorNoticiesBD_RetornaNoticia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_ActualitzaPass() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_ActualitzaPass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_EliminaUsuari() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_EliminaUsuari", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_ModificaUsuari() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_ModificaUsuari", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_NouPerfil() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_NouPerfil", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_NouUsuari() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_NouUsuari", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_RetornaLlistaPerfils() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_RetornaLlistaPerfils", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_RetornaTutors() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_RetornaTutors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_RetornaUsuari() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_RetornaUsuari", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_Usuari_A_actiu() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_Usuari_A_actiu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_Usuari_A_Inactiu() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_Usuari_A_Inactiu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_GestorUsuarisBD_ValidaContrasenya() As String
            Get
                Return ResourceManager.GetString("Error_GestorUsuarisBD_ValidaContrasenya", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_ConsistenciaDatas() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_ConsistenciaDatas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_DataFi() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_DataFi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_DataInici() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_DataInici", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_Id() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_Id", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_Nom() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_Nom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_Tutor() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_Tutor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaCurs_SeleccionaTutor() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaCurs_SeleccionaTutor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_CarregaLlistaPerfils() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_CarregaLlistaPerfils", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Adreca() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Adreca", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_CogNom() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_CogNom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Email() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Email", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Id() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Id", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Nom() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Nom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Tel() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Tel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaCursosTutor() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaCursosTutor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaLlistaAlumnesCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaLlistaAlumnesCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaLlistaContingutsCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaLlistaContingutsCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaLlistaTestCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaLlistaTestCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_ComprovaDades_IdAlumne() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAlumnesCurs_ComprovaDades_IdAlumne", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_ComprovaDades_IdCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaAlumnesCurs_ComprovaDades_IdCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaBaixaCursos_CarregaResultatCerca() As String
            Get
                Return ResourceManager.GetString("Error_PaginaBaixaCursos_CarregaResultatCerca", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaConsultaUsuari_CarregaResultatCerca() As String
            Get
                Return ResourceManager.GetString("Error_PaginaConsultaUsuari_CarregaResultatCerca", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaContingutCurs_ComprovaDades_Nom() As String
            Get
                Return ResourceManager.GetString("Error_PaginaContingutCurs_ComprovaDades_Nom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaContingutCurs_ComprovaDades_SeleccionaCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaContingutCurs_ComprovaDades_SeleccionaCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaContingutCurs_ComprovaDades_Tipus() As String
            Get
                Return ResourceManager.GetString("Error_PaginaContingutCurs_ComprovaDades_Tipus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaEnviats_CarregaEnviats() As String
            Get
                Return ResourceManager.GetString("Error_PaginaEnviats_CarregaEnviats", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioAjuda_CarregaFAQ() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioAjuda_CarregaFAQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioALumnes_CarregaLlistaAlumnesCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioALumnes_CarregaLlistaAlumnesCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioALumnes_SeleccionaCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioALumnes_SeleccionaCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioCalendari_CarregaEvents() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioCalendari_CarregaEvents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioContinguts_Carrega() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioContinguts_Carrega", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioNoticies_carregaNoticies() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioNoticies_carregaNoticies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_CarregaTest() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_CarregaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaPregunta() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaPregunta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaPregunta_KO() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaPregunta_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaPregunta_OK() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaPregunta_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaResposta() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaResposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaResposta_KO() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaResposta_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaResposta_OK() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaResposta_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_SeleccionaPregunta() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_SeleccionaPregunta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_SeleccionaResposta() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_SeleccionaResposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaGestioTest_SeleccionaTest() As String
            Get
                Return ResourceManager.GetString("Error_PaginaGestioTest_SeleccionaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaIniciXXX_CarregaNoticies() As String
            Get
                Return ResourceManager.GetString("Error_PaginaIniciXXX_CarregaNoticies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaIniciXXX_ConstruirNoticia() As String
            Get
                Return ResourceManager.GetString("Error_PaginaIniciXXX_ConstruirNoticia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaLogin_AutenticacioIncorrecte() As String
            Get
                Return ResourceManager.GetString("Error_PaginaLogin_AutenticacioIncorrecte", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaRealitzarTest_CarregaTest() As String
            Get
                Return ResourceManager.GetString("Error_PaginaRealitzarTest_CarregaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaRealitzarTest_EnregistrarTest() As String
            Get
                Return ResourceManager.GetString("Error_PaginaRealitzarTest_EnregistrarTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaRebuts_CarregaRebuts() As String
            Get
                Return ResourceManager.GetString("Error_PaginaRebuts_CarregaRebuts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaRecursosCurs_CarregaLlistaRecursosCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaRecursosCurs_CarregaLlistaRecursosCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaTest_CarregaCursos() As String
            Get
                Return ResourceManager.GetString("Error_PaginaTest_CarregaCursos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaTest_CarregaResultatCerca() As String
            Get
                Return ResourceManager.GetString("Error_PaginaTest_CarregaResultatCerca", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaTest_ComprovaDades_IdCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaTest_ComprovaDades_IdCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaTest_ComprovaDades_IdTest() As String
            Get
                Return ResourceManager.GetString("Error_PaginaTest_ComprovaDades_IdTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaAjuda_CarregaLlistaFAQ() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaAjuda_CarregaLlistaFAQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaAlumne_AssignaNota() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaAlumne_AssignaNota", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaAlumne_CarregaRespostesEscollides() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaAlumne_CarregaRespostesEscollides", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaAlumne_CarregaTestRealitzats() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaAlumne_CarregaTestRealitzats", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaAlumne_RecuperaNota() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaAlumne_RecuperaNota", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaAlumne_SeleccionaTest() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaAlumne_SeleccionaTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaCurs_CarregaContingutCurs() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaCurs_CarregaContingutCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PaginaVistaCurs_CarregaCursosAlumne() As String
            Get
                Return ResourceManager.GetString("Error_PaginaVistaCurs_CarregaCursosAlumne", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_ComprovaContrasenya() As String
            Get
                Return ResourceManager.GetString("Error_PantallaCanviContrasenya_ComprovaContrasenya", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_ComprovaContrasenyaKO() As String
            Get
                Return ResourceManager.GetString("Error_PantallaCanviContrasenya_ComprovaContrasenyaKO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_Nova() As String
            Get
                Return ResourceManager.GetString("Error_PantallaCanviContrasenya_Nova", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_ReNova() As String
            Get
                Return ResourceManager.GetString("Error_PantallaCanviContrasenya_ReNova", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_GestorCursosBD_AssignaAlumne_Alumne_ja_existeix() As String
            Get
                Return ResourceManager.GetString("Info_GestorCursosBD_AssignaAlumne_Alumne_ja_existeix", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_GestorCursosBD_AssignaContingut_Contingut_ja_existeix() As String
            Get
                Return ResourceManager.GetString("Info_GestorCursosBD_AssignaContingut_Contingut_ja_existeix", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_GestorCursosBD_AssignaTest_Test_ja_existeix() As String
            Get
                Return ResourceManager.GetString("Info_GestorCursosBD_AssignaTest_Test_ja_existeix", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaCurs_NouCurs_CancelatPerUser() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaCurs_NouCurs_CancelatPerUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaCurs_NouCurs_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaCurs_NouCurs_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaCurs_NouCurs_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaCurs_NouCurs_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouPerfil_CancelatPerUser() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouPerfil_CancelatPerUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouPerfil_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouPerfil_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouPerfil_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouPerfil_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouUsuari_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouUsuari_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouUsuari_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouUsuari_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_AssignarAlumne_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAlumnesCurs_AssignarAlumne_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_AssignarAlumne_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAlumnesCurs_AssignarAlumne_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_DesassignaAlumne_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAlumnesCurs_DesassignaAlumne_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_DesassignaAlumne_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaAlumnesCurs_DesassignaAlumne_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaCursos_EliminaCurs() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaCursos_EliminaCurs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaCurs_EliminaCurs_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaCurs_EliminaCurs_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaCurs_EliminaCurs_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaCurs_EliminaCurs_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_EliminaUsuari_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaUsuari_EliminaUsuari_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_EliminaUsuari_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaUsuari_EliminaUsuari_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_Usuari_a_inactiu_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaUsuari_Usuari_a_inactiu_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_Usuari_a_inactiu_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaBaixaUsuari_Usuari_a_inactiu_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaCanviContrasenya_Canvi_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaCanviContrasenya_Canvi_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaCanviContrasenya_Canvi_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaCanviContrasenya_Canvi_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaContingutCurs_Assigna_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaContingutCurs_Assigna_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaContingutCurs_Assigna_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaContingutCurs_Assigna_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaContingutCurs_DesAssigna_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaContingutCurs_DesAssigna_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaContingutCurs_DesAssigna_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaContingutCurs_DesAssigna_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioAjuda_ComprovaDades_Pregunta() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioAjuda_ComprovaDades_Pregunta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioAjuda_ComprovaDades_Resposta() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioAjuda_ComprovaDades_Resposta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_ComprovaDades_Descripcio() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_ComprovaDades_Descripcio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_EliminaEvent_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_EliminaEvent_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_EliminaEvent_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_EliminaEvent_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_ModificaEvent_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_ModificaEvent_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_ModificaEvent_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_ModificaEvent_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_NouEvent_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_NouEvent_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioCalendari_NouEvent_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioCalendari_NouEvent_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContingutsCurs_ComprovaDades_Descripcio() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContingutsCurs_ComprovaDades_Descripcio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContingutsCurs_ComprovaDades_Nom() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContingutsCurs_ComprovaDades_Nom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContingutsCurs_ComprovaDades_Tipus() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContingutsCurs_ComprovaDades_Tipus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Elimina_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContinguts_Elimina_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Elimina_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContinguts_Elimina_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Modifica_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContinguts_Modifica_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Modifica_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContinguts_Modifica_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContinguts_NouContingut_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContinguts_NouContingut_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioContinguts_NouContingut_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioContinguts_NouContingut_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioFAQ_EliminaFAQ_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioFAQ_EliminaFAQ_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioFAQ_EliminaFAQ_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioFAQ_EliminaFAQ_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioFAQ_ModificaFAQ_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioFAQ_ModificaFAQ_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioFAQ_ModificaFAQ_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioFAQ_ModificaFAQ_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioFAQ_NovaFAQ_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioFAQ_NovaFAQ_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioFAQ_NovaFAQ_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioFAQ_NovaFAQ_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticia_ModificaNoticia_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticia_ModificaNoticia_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticia_ModificaNoticia_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticia_ModificaNoticia_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticies_ComprovaDades_Descripcio() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticies_ComprovaDades_Descripcio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticies_ComprovaDades_Enllac() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticies_ComprovaDades_Enllac", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticies_EliminaNoticia_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticies_EliminaNoticia_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticies_EliminaNoticia_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticies_EliminaNoticia_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticies_NovaNoticia_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticies_NovaNoticia_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioNoticies_NovaNoticia_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioNoticies_NovaNoticia_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ComprovaDades_Contingut() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ComprovaDades_Contingut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ComprovaDades_NomTest() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ComprovaDades_NomTest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ComprovaDades_Valor() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ComprovaDades_Valor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_EliminaTest_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_EliminaTest_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_EliminaTest_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_EliminaTest_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaPregunta_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaPregunta_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaPregunta_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaPregunta_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaResposta_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaResposta_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaResposta_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaResposta_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaTest_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaTest_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaTest_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaTest_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_NouTest_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_NouTest_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_NouTest_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_NouTest_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaPregunta_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_NovaPregunta_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaPregunta_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_NovaPregunta_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaResposta_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_NovaResposta_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaResposta_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaGestioTest_NovaResposta_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaLogin_UsuariInactiu() As String
            Get
                Return ResourceManager.GetString("Info_PaginaLogin_UsuariInactiu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaModificaCurs_ModificaCurs_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaModificaCurs_ModificaCurs_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaModificaCurs_ModificaCurs_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaModificaCurs_ModificaCurs_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaModificaUsuari_ModificaUsuari_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaModificaUsuari_ModificaUsuari_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaModificaUsuari_ModificaUsuari_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaModificaUsuari_ModificaUsuari_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaModificaUsuari_TeDependencies_Alumne() As String
            Get
                Return ResourceManager.GetString("Info_PaginaModificaUsuari_TeDependencies_Alumne", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaModificaUsuari_TeDependencies_Tutor() As String
            Get
                Return ResourceManager.GetString("Info_PaginaModificaUsuari_TeDependencies_Tutor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaTest_AssignarTest_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaTest_AssignarTest_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaTest_AssignarTest_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaTest_AssignarTest_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaTest_DesassignaTest_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaTest_DesassignaTest_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaTest_DesassignaTest_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaTest_DesassignaTest_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaVistaAjuda_MissatgeAdmin() As String
            Get
                Return ResourceManager.GetString("Info_PaginaVistaAjuda_MissatgeAdmin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaVistaAlumne_AssignaNota_KO() As String
            Get
                Return ResourceManager.GetString("Info_PaginaVistaAlumne_AssignaNota_KO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaVistaAlumne_AssignaNota_OK() As String
            Get
                Return ResourceManager.GetString("Info_PaginaVistaAlumne_AssignaNota_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info_PaginaVistaCurs_TestRealitzat() As String
            Get
                Return ResourceManager.GetString("Info_PaginaVistaCurs_TestRealitzat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
