Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "10.0.0.0")> _
Friend Class Missatges

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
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
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Almenys cal indicar la descripció de la nova notícia..
    '''</summary>
    Friend Shared ReadOnly Property Avis_PaginaAltaUsuari_DescripcioBuida() As String
        Get
            Return ResourceManager.GetString("Avis_PaginaAltaUsuari_DescripcioBuida", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els resultats de la cerca de continguts per un curs donat. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_ContingutCurs_CarregaResultatCerca() As String
        Get
            Return ResourceManager.GetString("Error_ContingutCurs_CarregaResultatCerca", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al eliminar una pregunta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorAjudaBD_EliminaFAQ() As String
        Get
            Return ResourceManager.GetString("Error_GestorAjudaBD_EliminaFAQ", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar una pregunta/resposta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorAjudaBD_ModificaFAQ() As String
        Get
            Return ResourceManager.GetString("Error_GestorAjudaBD_ModificaFAQ", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear una nova FAQ. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorAjudaBD_NovaFAQ() As String
        Get
            Return ResourceManager.GetString("Error_GestorAjudaBD_NovaFAQ", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de preguntes/respostes del FAQ. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorAjudaBD_RetornaFAQ() As String
        Get
            Return ResourceManager.GetString("Error_GestorAjudaBD_RetornaFAQ", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema amb el bústia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorBustiaBD() As String
        Get
            Return ResourceManager.GetString("Error_GestorBustiaBD", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al esborrar l&apos;esdeveniment. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCalendariBD_EliminaEvent() As String
        Get
            Return ResourceManager.GetString("Error_GestorCalendariBD_EliminaEvent", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar un esdeveniment. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCalendariBD_ModificaEvent() As String
        Get
            Return ResourceManager.GetString("Error_GestorCalendariBD_ModificaEvent", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear un nou esdeveniment. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCalendariBD_NouEvent() As String
        Get
            Return ResourceManager.GetString("Error_GestorCalendariBD_NouEvent", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista d&apos;esdeveniment per un mes/any donat. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCalendariBD_RetornaLlistaEvents() As String
        Get
            Return ResourceManager.GetString("Error_GestorCalendariBD_RetornaLlistaEvents", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al donar una resposta com a part d&apos;un test fet. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_AfegirRespostaEscollida() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_AfegirRespostaEscollida", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al desar la qualificació a la BD. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_AfegirResultatTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_AfegirResultatTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al assignar l&apos;alumne al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaAlumne() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_AssignaAlumne", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al assignar el contingut al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaContingut() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_AssignaContingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al pondre una nota a un usuari. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaNota() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_AssignaNota", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al assignar el test al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_AssignaTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_AssignaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al comprovar que l&apos;alumne ha fet un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ComprovaTestRealitzat() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ComprovaTestRealitzat", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al desassignar l&apos;alumne al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaAssignacioAlumne() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaAssignacioAlumne", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al desassignar el contingut al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaAssignacioContingut() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaAssignacioContingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al desassignar el test al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaAssignacioTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaAssignacioTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al eliminar el contingut d&apos;un curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaContingut() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaContingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al donar de baixa el curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al eliminar una pregunta d&apos;un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaPregunta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaPregunta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al eliminar el recurs d&apos;un curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaRecurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaRecurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al eliminar una resposta d&apos;un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaResposta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaResposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al eliminar un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_EliminaTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_EliminaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar un contingut. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaContingut() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ModificaContingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar el curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ModificaCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar una pregunta d&apos;un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaPregunta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ModificaPregunta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar un recurs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaRecurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ModificaRecurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar una resposta d&apos;un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaResposta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ModificaResposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ModificaTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ModificaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear un nou contingut. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_NouContingut() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_NouContingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear un nou curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_NouCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_NouCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear un nou recurs del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_NouRecurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_NouRecurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crew un nou test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_NouTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_NouTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear una nova resposta per una pregunta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_NovaResposta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_NovaResposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la informació de contingut per un id donat. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaContingut() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaContingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la informació del curs per un id donat. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista d&apos;alumnes d&apos;un curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaAlumnesCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaAlumnesCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de continguts del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaContingutsCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaContingutsCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de preguntes d&apos;un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaPreguntesTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaPreguntesTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de recursos del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaRecursosCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaRecursosCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de respostes escollides. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaRespostesEscollides() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaRespostesEscollides", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de respostes d&apos;una pregunta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaRespostesPregunta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaRespostesPregunta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de tests d&apos;un curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaLlistaTestCurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaLlistaTestCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el nom del test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaNomTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaNomTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la nota d&apos;un alumne. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaNotaAlumne() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaNotaAlumne", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el id de la pregunta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaPreguntaId() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaPreguntaId", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el recurs per un id donat. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaRecurs() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaRecurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el id de la resposta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaRespostaId() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaRespostaId", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la informació del test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_RetornaTest() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_RetornaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir un valor de resposta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorCursosBD_ValorResposta() As String
        Get
            Return ResourceManager.GetString("Error_GestorCursosBD_ValorResposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al esborrar la notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorNoticiesBD_EliminaNoticia() As String
        Get
            Return ResourceManager.GetString("Error_GestorNoticiesBD_EliminaNoticia", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar una notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorNoticiesBD_ModificaNoticia() As String
        Get
            Return ResourceManager.GetString("Error_GestorNoticiesBD_ModificaNoticia", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear una nova notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorNoticiesBD_NovaNoticia() As String
        Get
            Return ResourceManager.GetString("Error_GestorNoticiesBD_NovaNoticia", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de notícies. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorNoticiesBD_RetornaLlistaNoticies() As String
        Get
            Return ResourceManager.GetString("Error_GestorNoticiesBD_RetornaLlistaNoticies", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sitema ha tingut un problema al carregar les dades de la notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorNoticiesBD_RetornaNoticia() As String
        Get
            Return ResourceManager.GetString("Error_GestorNoticiesBD_RetornaNoticia", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al canviar la contrasenya. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_ActualitzaPass() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_ActualitzaPass", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al esborrar un usuari. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_EliminaUsuari() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_EliminaUsuari", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al modificar les dades de l&apos;usuari. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_ModificaUsuari() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_ModificaUsuari", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear un nou perfil. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_NouPerfil() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_NouPerfil", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al crear un nou usuari. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_NouUsuari() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_NouUsuari", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de perfils. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_RetornaLlistaPerfils() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_RetornaLlistaPerfils", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al obtenir la llista de col.lègues tutors. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_RetornaTutors() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_RetornaTutors", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar les dades de l&apos;usuari. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_RetornaUsuari() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_RetornaUsuari", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al posar l&apos;usuari en actiu. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_Usuari_A_actiu() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_Usuari_A_actiu", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al posar l&apos;usuari en inactiu. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_Usuari_A_Inactiu() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_Usuari_A_Inactiu", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al validar la contrasenya. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_GestorUsuarisBD_ValidaContrasenya() As String
        Get
            Return ResourceManager.GetString("Error_GestorUsuarisBD_ValidaContrasenya", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta que la data de fi és anterior a la d&apos;inici. Esculleixi dates coherents i busqui de nou..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_ConsistenciaDatas() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_ConsistenciaDatas", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar la data de finalització del curs..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_DataFi() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_DataFi", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar la data d&apos;inici del curs..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_DataInici() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_DataInici", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema dóna un error inesperat al comprovar les dades del formulari. Esculleixi dates coherents i busqui de nou..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_Id() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_Id", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el nom del nou curs..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_Nom() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_Nom", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar un tutor per aquest curs..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_ComprovaDades_Tutor() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_ComprovaDades_Tutor", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar un tutor per aquest curs..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaCurs_SeleccionaTutor() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaCurs_SeleccionaTutor", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista de perfils. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_CarregaLlistaPerfils() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_CarregaLlistaPerfils", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar l&apos;adreça del nou usuari..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Adreca() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Adreca", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el cognom del nou usuari..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_CogNom() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_CogNom", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar l&apos;adreça electrònica del nou usuari..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Email() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Email", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema dóna un error inesperat al comprovar les dades del formulari. Esculleixi dates coherents i busqui de nou..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Id() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Id", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el nom del nou usuari..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Nom() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Nom", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el telèfon del nou usuari..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAltaUsuari_ComprovaDades_Tel() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAltaUsuari_ComprovaDades_Tel", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el llistat de cursos del tutor. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaCursosTutor() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaCursosTutor", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista d&apos;alumnes. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaLlistaAlumnesCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaLlistaAlumnesCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista de continguts del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaLlistaContingutsCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaLlistaContingutsCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista de test del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_CarregaLlistaTestCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAlumnesCurs_CarregaLlistaTestCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un error inesperat al carregar la llista d&apos;alumnes. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_ComprovaDades_IdAlumne() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAlumnesCurs_ComprovaDades_IdAlumne", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un error inesperat al carregar la llista d&apos;alumnes. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaAlumnesCurs_ComprovaDades_IdCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaAlumnesCurs_ComprovaDades_IdCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els resultats de la cerca. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaBaixaCursos_CarregaResultatCerca() As String
        Get
            Return ResourceManager.GetString("Error_PaginaBaixaCursos_CarregaResultatCerca", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els resultats de la cerca. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaConsultaUsuari_CarregaResultatCerca() As String
        Get
            Return ResourceManager.GetString("Error_PaginaConsultaUsuari_CarregaResultatCerca", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el nom del contingut..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaContingutCurs_ComprovaDades_Nom() As String
        Get
            Return ResourceManager.GetString("Error_PaginaContingutCurs_ComprovaDades_Nom", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el curs al que pertany el contingut..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaContingutCurs_ComprovaDades_SeleccionaCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaContingutCurs_ComprovaDades_SeleccionaCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el tipus de contingut..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaContingutCurs_ComprovaDades_Tipus() As String
        Get
            Return ResourceManager.GetString("Error_PaginaContingutCurs_ComprovaDades_Tipus", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els missatges enviats. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaEnviats_CarregaEnviats() As String
        Get
            Return ResourceManager.GetString("Error_PaginaEnviats_CarregaEnviats", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el FAQ. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioAjuda_CarregaFAQ() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioAjuda_CarregaFAQ", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista d&apos;alumnes del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioALumnes_CarregaLlistaAlumnesCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioALumnes_CarregaLlistaAlumnesCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar el curs per què es mostrin els seus alumnes..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioALumnes_SeleccionaCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioALumnes_SeleccionaCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar les dades del calendari. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioCalendari_CarregaEvents() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioCalendari_CarregaEvents", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista d&apos;alumnes. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioContinguts_Carrega() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioContinguts_Carrega", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista de notícies. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioNoticies_carregaNoticies() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioNoticies_carregaNoticies", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema produeix un error inesperat al carregar el test. Informe a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_CarregaTest() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_CarregaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar una pregunta existent per poder modificar-la o afegir-la respostes..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaPregunta() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaPregunta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut una produit error inesperat al eliminar la pregunta. Informe a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaPregunta_KO() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaPregunta_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Eliminació de la pregunta amb èxit..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaPregunta_OK() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaPregunta_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar una resposta per poder eliminarla després..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaResposta() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaResposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema inesperat al eliminar la resposta. Informe a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaResposta_KO() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaResposta_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Eliminació de la resposta amb èxit..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_EliminaResposta_OK() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_EliminaResposta_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar una pregunta existent per poder modificar-la o afegir-la respostes..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_SeleccionaPregunta() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_SeleccionaPregunta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar una resposta existent per poder modificar-la..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_SeleccionaResposta() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_SeleccionaResposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar un test per poder afegir-li preguntes..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaGestioTest_SeleccionaTest() As String
        Get
            Return ResourceManager.GetString("Error_PaginaGestioTest_SeleccionaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar les notícies. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaIniciXXX_CarregaNoticies() As String
        Get
            Return ResourceManager.GetString("Error_PaginaIniciXXX_CarregaNoticies", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al construir la notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaIniciXXX_ConstruirNoticia() As String
        Get
            Return ResourceManager.GetString("Error_PaginaIniciXXX_ConstruirNoticia", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha detectat que l&apos;usuari i/o la contrasenya no són correctes. Si us plau, introdueixi les dades correctes..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaLogin_AutenticacioIncorrecte() As String
        Get
            Return ResourceManager.GetString("Error_PaginaLogin_AutenticacioIncorrecte", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema produeix un error inesperat al obtenir el test.
    '''Informe a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaRealitzarTest_CarregaTest() As String
        Get
            Return ResourceManager.GetString("Error_PaginaRealitzarTest_CarregaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema produeix un error inesperat al enviar les respostes..
    '''Informe a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaRealitzarTest_EnregistrarTest() As String
        Get
            Return ResourceManager.GetString("Error_PaginaRealitzarTest_EnregistrarTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els missatges rebuts. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaRebuts_CarregaRebuts() As String
        Get
            Return ResourceManager.GetString("Error_PaginaRebuts_CarregaRebuts", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la llista de recursos del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaRecursosCurs_CarregaLlistaRecursosCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaRecursosCurs_CarregaLlistaRecursosCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al carregar el llistat dels cursos que pot fer aquest usuari.
    '''Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaTest_CarregaCursos() As String
        Get
            Return ResourceManager.GetString("Error_PaginaTest_CarregaCursos", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els resultats de la cerca. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaTest_CarregaResultatCerca() As String
        Get
            Return ResourceManager.GetString("Error_PaginaTest_CarregaResultatCerca", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al detectar l&apos;id del curs. Esculleixi un curs i torni-ho a provar..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaTest_ComprovaDades_IdCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaTest_ComprovaDades_IdCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al detectar l&apos;id del test. Esculleixi un test i torni-ho a provar..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaTest_ComprovaDades_IdTest() As String
        Get
            Return ResourceManager.GetString("Error_PaginaTest_ComprovaDades_IdTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar les FAQ. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaAjuda_CarregaLlistaFAQ() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaAjuda_CarregaLlistaFAQ", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al desar la nota. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaAlumne_AssignaNota() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaAlumne_AssignaNota", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar les respostes escollides per l&apos;alumne. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaAlumne_CarregaRespostesEscollides() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaAlumne_CarregaRespostesEscollides", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els tests realitzats per l&apos;alumne. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaAlumne_CarregaTestRealitzats() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaAlumne_CarregaTestRealitzats", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar la qualificació de la prova. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaAlumne_RecuperaNota() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaAlumne_RecuperaNota", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal seleccionar un test per aquest curs..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaAlumne_SeleccionaTest() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaAlumne_SeleccionaTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar el contingut del curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaCurs_CarregaContingutCurs() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaCurs_CarregaContingutCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha tingut un problema al carregar els cursos de l&apos;alumne. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Error_PaginaVistaCurs_CarregaCursosAlumne() As String
        Get
            Return ResourceManager.GetString("Error_PaginaVistaCurs_CarregaCursosAlumne", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta una contrasenya incorrecta..
    '''</summary>
    Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_ComprovaContrasenya() As String
        Get
            Return ResourceManager.GetString("Error_PantallaCanviContrasenya_ComprovaContrasenya", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta que la contrasenya actual és incorrecta..
    '''</summary>
    Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_ComprovaContrasenyaKO() As String
        Get
            Return ResourceManager.GetString("Error_PantallaCanviContrasenya_ComprovaContrasenyaKO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar la nova contrasenya..
    '''</summary>
    Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_Nova() As String
        Get
            Return ResourceManager.GetString("Error_PantallaCanviContrasenya_Nova", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La contrasenya i la comprovació no coincideixen. Rectifiqui si us plau..
    '''</summary>
    Friend Shared ReadOnly Property Error_PantallaCanviContrasenya_ReNova() As String
        Get
            Return ResourceManager.GetString("Error_PantallaCanviContrasenya_ReNova", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;alumne ja està assignat al curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_GestorCursosBD_AssignaAlumne_Alumne_ja_existeix() As String
        Get
            Return ResourceManager.GetString("Info_GestorCursosBD_AssignaAlumne_Alumne_ja_existeix", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El contingut ja està associat al curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_GestorCursosBD_AssignaContingut_Contingut_ja_existeix() As String
        Get
            Return ResourceManager.GetString("Info_GestorCursosBD_AssignaContingut_Contingut_ja_existeix", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El test ja està associat amb el curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_GestorCursosBD_AssignaTest_Test_ja_existeix() As String
        Get
            Return ResourceManager.GetString("Info_GestorCursosBD_AssignaTest_Test_ja_existeix", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Processat cancel·lat per l&apos;usuari. No s&apos;ha inserit el nou curs a la base de dades..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaCurs_NouCurs_CancelatPerUser() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaCurs_NouCurs_CancelatPerUser", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to No s&apos;ha pogut crear el nou curs a la base de dades. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaCurs_NouCurs_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaCurs_NouCurs_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El nou curs s&apos;ha creat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaCurs_NouCurs_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaCurs_NouCurs_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Processat cancel·lat per l&apos;usuari. No s&apos;ha inserit el nou perfil a la base de dades..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouPerfil_CancelatPerUser() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouPerfil_CancelatPerUser", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to No s&apos;ha pogut crear el nou perfil a la base de dades. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouPerfil_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouPerfil_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El nou perfil s&apos;ha creat correctament a la base de dades..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouPerfil_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouPerfil_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to No s&apos;ha pogut crear el nou usuari a la base de dades. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouUsuari_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouUsuari_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El nou usuari s&apos;ha creat correctament a la base de dades..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAltaUsuari_NouUsuari_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAltaUsuari_NouUsuari_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al assignar l&apos;alumne seleccionat al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_AssignarAlumne_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAlumnesCurs_AssignarAlumne_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;alumne seleccionat ha estat assignat correctament al curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_AssignarAlumne_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAlumnesCurs_AssignarAlumne_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al desassignar l&apos;alumne seleccionat. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_DesassignaAlumne_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAlumnesCurs_DesassignaAlumne_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;alumne seleccionat ha estat desassignat correctament del curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaAlumnesCurs_DesassignaAlumne_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaAlumnesCurs_DesassignaAlumne_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta que el curs te usuaris associats. Els usuaris associats al curs han quedat en status inactiu. Els usuaris han de ser donats de baixa un per un per poder eliminar&apos;l..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaCursos_EliminaCurs() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaCursos_EliminaCurs", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de baixa el curs. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaCurs_EliminaCurs_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaCurs_EliminaCurs_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El curs s&apos;ha donat de baixa correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaCurs_EliminaCurs_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaCurs_EliminaCurs_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de baixa l&apos;usuari. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_EliminaUsuari_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaUsuari_EliminaUsuari_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;usuari s&apos;ha donat de baixa correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_EliminaUsuari_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaUsuari_EliminaUsuari_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat en posar l&apos;usuari en inactiu. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_Usuari_a_inactiu_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaUsuari_Usuari_a_inactiu_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;usuari s&apos;ha posat en inactiu..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaBaixaUsuari_Usuari_a_inactiu_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaBaixaUsuari_Usuari_a_inactiu_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al canviar la contrasenya. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaCanviContrasenya_Canvi_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaCanviContrasenya_Canvi_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El canvi de contrasenya s&apos;ha realitzat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaCanviContrasenya_Canvi_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaCanviContrasenya_Canvi_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al assignar el contingut al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaContingutCurs_Assigna_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaContingutCurs_Assigna_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El contingut seleccionat ha estat assignat correctament al curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaContingutCurs_Assigna_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaContingutCurs_Assigna_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al desassignar el contingut. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaContingutCurs_DesAssigna_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaContingutCurs_DesAssigna_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El contingut seleccionat ha estat desassignat correctament del curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaContingutCurs_DesAssigna_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaContingutCurs_DesAssigna_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar una pregunta..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioAjuda_ComprovaDades_Pregunta() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioAjuda_ComprovaDades_Pregunta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar una resposta..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioAjuda_ComprovaDades_Resposta() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioAjuda_ComprovaDades_Resposta", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar una descripcií de l&apos;esdeveniment..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_ComprovaDades_Descripcio() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_ComprovaDades_Descripcio", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar d&apos;esborrar l&apos;esdeveniment. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_EliminaEvent_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_EliminaEvent_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;esdeveniment ha estat esborrat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_EliminaEvent_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_EliminaEvent_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de modificar l&apos;esdeveniment. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_ModificaEvent_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_ModificaEvent_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;esdeveniment ha estat modificat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_ModificaEvent_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_ModificaEvent_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de crear el nou esdeveniment. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_NouEvent_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_NouEvent_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;esdeveniment ha estat creat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioCalendari_NouEvent_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioCalendari_NouEvent_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar la descripció o el material..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContingutsCurs_ComprovaDades_Descripcio() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContingutsCurs_ComprovaDades_Descripcio", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el nom del contingut..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContingutsCurs_ComprovaDades_Nom() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContingutsCurs_ComprovaDades_Nom", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el tipus de contingut..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContingutsCurs_ComprovaDades_Tipus() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContingutsCurs_ComprovaDades_Tipus", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de baixa el contingut. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Elimina_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContinguts_Elimina_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El contingut s&apos;ha donat de baixa correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Elimina_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContinguts_Elimina_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al modificar el contingut seleccionat. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Modifica_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContinguts_Modifica_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El contingut s&apos;ha modificat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContinguts_Modifica_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContinguts_Modifica_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al crear el nou contingut. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContinguts_NouContingut_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContinguts_NouContingut_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El nou contingut s&apos;ha creat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioContinguts_NouContingut_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioContinguts_NouContingut_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar d&apos;esborrar la pregunta/resposta. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioFAQ_EliminaFAQ_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioFAQ_EliminaFAQ_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La pregunta/resposta ha estat esborrada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioFAQ_EliminaFAQ_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioFAQ_EliminaFAQ_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de modificar la pregunta/resposta. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioFAQ_ModificaFAQ_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioFAQ_ModificaFAQ_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La pregunta/resposta ha estat modificada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioFAQ_ModificaFAQ_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioFAQ_ModificaFAQ_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar de crear la pregunta/resposta. Informi a l&apos;administrador informàtic..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioFAQ_NovaFAQ_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioFAQ_NovaFAQ_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La pregunta/resposta ha estat creada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioFAQ_NovaFAQ_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioFAQ_NovaFAQ_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al modificar la notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticia_ModificaNoticia_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticia_ModificaNoticia_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La notícia s&apos;ha modificat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticia_ModificaNoticia_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticia_ModificaNoticia_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el text de la notícia a afegir..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticies_ComprovaDades_Descripcio() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticies_ComprovaDades_Descripcio", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar un enllaç per l&apos;explorador (recorda http:// previ a l&apos;adreça a accedir)..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticies_ComprovaDades_Enllac() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticies_ComprovaDades_Enllac", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar d&apos;esborrar la notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticies_EliminaNoticia_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticies_EliminaNoticia_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La notícia ha estat esborrada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticies_EliminaNoticia_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticies_EliminaNoticia_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al publicar la notícia. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticies_NovaNoticia_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticies_NovaNoticia_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La notícia s&apos;ha publicat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioNoticies_NovaNoticia_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioNoticies_NovaNoticia_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el contingut relacionat amb aquesta pregunta/resposta..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ComprovaDades_Contingut() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ComprovaDades_Contingut", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el nom del test..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ComprovaDades_NomTest() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ComprovaDades_NomTest", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Cal indicar el valor d&apos;aquesta resposta..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ComprovaDades_Valor() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ComprovaDades_Valor", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al eliminar el test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_EliminaTest_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_EliminaTest_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El test amb totes les seves preguntes ha estat eliminat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_EliminaTest_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_EliminaTest_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al modificar la pregunta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaPregunta_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaPregunta_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La pregunta ha estat modificada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaPregunta_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaPregunta_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al modificar la resposta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaResposta_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaResposta_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La resposta ha estat modificada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaResposta_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaResposta_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al modificar el test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaTest_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaTest_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El test ha estat modificat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_ModificaTest_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_ModificaTest_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar d&apos;alta el test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_NouTest_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_NouTest_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El test ha estat creat correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_NouTest_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_NouTest_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar d&apos;alta la pregunta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaPregunta_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_NovaPregunta_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La pregunta ha estat creada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaPregunta_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_NovaPregunta_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to S&apos;ha produït un error inesperat al donar d&apos;alta la resposta. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaResposta_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_NovaResposta_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La resposta ha estat creada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaGestioTest_NovaResposta_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaGestioTest_NovaResposta_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta que l&apos;usuari no existeix o està inactiu. Al·lèguident al moderador del campus..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaLogin_UsuariInactiu() As String
        Get
            Return ResourceManager.GetString("Info_PaginaLogin_UsuariInactiu", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Modificació realitzada incorrectament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaModificaCurs_ModificaCurs_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaModificaCurs_ModificaCurs_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Modificació del curs realitzada correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaModificaCurs_ModificaCurs_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaModificaCurs_ModificaCurs_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Modificació incorrecta..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaModificaUsuari_ModificaUsuari_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaModificaUsuari_ModificaUsuari_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Les dades de l&apos;usuari han estat actualitzades correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaModificaUsuari_ModificaUsuari_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaModificaUsuari_ModificaUsuari_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta que l&apos;usuari esta a l&apos;espera de confirmar la seva assistència a un o varis cursos. Al·leguiu l&apos;assistència de l&apos;usuari als cursos en lloc de canviar de tutor..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaModificaUsuari_TeDependencies_Alumne() As String
        Get
            Return ResourceManager.GetString("Info_PaginaModificaUsuari_TeDependencies_Alumne", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema detecta que el tutor ja ha donat de baixa uns o varis cursos. Doni de baixa els cursos abans de canviar l&apos;usuari de tutor..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaModificaUsuari_TeDependencies_Tutor() As String
        Get
            Return ResourceManager.GetString("Info_PaginaModificaUsuari_TeDependencies_Tutor", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produit un error inesperat al assignar el test al curs. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaTest_AssignarTest_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaTest_AssignarTest_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El test ha estat associat correctament al curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaTest_AssignarTest_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaTest_AssignarTest_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produit un error inesperat al desassignar un test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaTest_DesassignaTest_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaTest_DesassignaTest_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El test ha estat desassignat correctament del curs..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaTest_DesassignaTest_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaTest_DesassignaTest_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Si no troba la resposta a la seva pregunta, podeu contactar amb el moderador a través de la la bústia de consultes..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaVistaAjuda_MissatgeAdmin() As String
        Get
            Return ResourceManager.GetString("Info_PaginaVistaAjuda_MissatgeAdmin", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to El sistema ha produït un error inesperat al qualificar el test. Informi a l&apos;administrador..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaVistaAlumne_AssignaNota_KO() As String
        Get
            Return ResourceManager.GetString("Info_PaginaVistaAlumne_AssignaNota_KO", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to La qualificació s&apos;ha fet correctament..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaVistaAlumne_AssignaNota_OK() As String
        Get
            Return ResourceManager.GetString("Info_PaginaVistaAlumne_AssignaNota_OK", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to L&apos;alumne ja ha realitzat el test en data {0}. Contacti amb el seu tutor si l&apos;ha d&apos;haver d&apos;examinar..
    '''</summary>
    Friend Shared ReadOnly Property Info_PaginaVistaCurs_TestRealitzat() As String
        Get
            Return ResourceManager.GetString("Info_PaginaVistaCurs_TestRealitzat", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to It has reached the limite.
    '''</summary>
    Friend Shared ReadOnly Property String1() As String
        Get
            Return ResourceManager.GetString("String1", resourceCulture)
        End Get
    End Property
End Class
