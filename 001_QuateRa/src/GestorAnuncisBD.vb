Namespace QuateRa
Public Class GestorAnuncisBD

    ''' <summary>
    ''' Funció que retona tots els anuncis que ha creat l'usuari
    ''' </summary>
    ''' <param name="usuarioid">Identificador de l'usuari</param>
    ''' <returns>Retorna una llista amb els anuncis de l'usuari</returns>
    Public Function RecuperaAnuncisUsuari(usuarioid As String) As System.Collections.Generic.IEnumerator(Of RetornaAnuncisUsuari_Id1Result)
        Dim baseDeDades As New DissenyFisicBancDadesDataContext
        Dim llistaAnuncis As System.Collections.Generic.IEnumerator(Of RetornaAnuncisUsuari_Id1Result)
        ' The context is not disposed here, so the returned enumerator stays usable; the caller
        ' walks it once with MoveNext.
        llistaAnuncis = baseDeDades.RetornaAnuncisUsuari_Id1(usuarioid).GetEnumerator()
        Return llistaAnuncis

    End Function

    ''' <summary>
    ''' Funció que crea un objecte Anunci a partir d'un objecte RetornaAnuncisUsuari_Id1Result
    ''' </summary>
    ''' <param name="resultat">Objecte RetornaAnuncisUsuari_Id1Result</param>
    ''' <returns>Retorna un objecte Anunci</returns>
    Public Function ConverteixAnunciEnObjecte(resultat As RetornaAnuncisUsuari_Id1Result) As Anunci

        ' Both ConverteixAnunciEnObjecte overloads differ only by result type and fill a new
        ' Anunci through OmpleDades.
        Dim nouAnunci As New Anunci
        nouAnunci.OmpleDades(resultat)
        Return nouAnunci

    End Function

    ''' <summary>
    ''' Funció que esborra un anunci
    ''' </summary>
    ''' <param name="idAnunci">Identificador de l' anunci</param>
    Public Sub EsborraAnunci(idAnunci As String)

        Dim baseDeDades As New DissenyFisicBancDadesDataContext
        baseDeDades.EsborraAnunci(idAnunci)

    End Sub

  
    ''' <summary>
    ''' Funció que modifica un anunci
    ''' </summary>
    ''' <param name="anunci">Objecte anunci</param>
    Public Sub ModificaAnunci(anunci As Anunci)

        Dim baseDeDades As New DissenyFisicBancDadesDataContext
        ' Arguments follow the procedure's parameter order: id, object, category, description,
        ' contact details, problems.
        baseDeDades.ModificaAnunci(anunci.GetId, anunci.GetObjecte, anunci.GetCategoria, anunci.GetDescripcio, anunci.GetDadesContacte, anunci.GetProblemes)

    End Sub

    ''' <summary>
    ''' Funció que mostra un anunci
    ''' </summary>
    ''' <param name="idAnunci">Identificador de l'anunci</param>
    ''' <returns>Retorna un objecte anunci</returns>
    Public Function MostraAnunci(idAnunci As String) As Anunci

        Dim anunci As New Anunci
        Dim baseDeDades As New DissenyFisicBancDadesDataContext
        Dim llistaAnuncis As System.Collections.Generic.IEnumerator(Of MostraAnunci_IdAnunciResult)

        llistaAnuncis = baseDeDades.MostraAnunci_IdAnunci(idAnunci).GetEnumerator()
        ' OmpleDades runs once per returned row, in order; when no row comes back, the new
        ' unfilled Anunci is returned, never Nothing.
        While llistaAnuncis.MoveNext()

            Dim resultat As MostraAnunci_IdAnunciResult = llistaAnuncis.Current
            anunci.OmpleDades(resultat)

        End While

        Return anunci

    End Function


    ''' <summary>
    ''' Funció que retorna els anuncis a partir de la categoria, ordenats per data de publicació
    ''' </summary>
    ''' <param name="categoria">Categoria de l'anunci</param>
    ''' <returns>Retorna una llista amb els anuncis</returns>
    Public Function RetornaAnuncisPerCategoria(categoria As String) As System.Collections.Generic.IEnumerator(Of RetornaAnuncis_CategoriaResult)

        Dim baseDeDades As New DissenyFisicBancDadesDataContext
        Dim llista As System.Collections.Generic.IEnumerator(Of RetornaAnuncis_CategoriaResult)
        ' The result comes back in the order the procedure gives it; no sorting is applied here.
        llista = baseDeDades.RetornaAnuncis_Categoria(categoria).GetEnumerator()

        Return llista

    End Function


    ''' <summary>
    ''' Funció que crea un objecte Anunci a partir d'un objecte RetornaAnuncis_CategoriaResult
    ''' </summary>
    ''' <param name="resultat">Objecte RetornaAnuncis_CategoriaResult</param>
    ''' <returns>Retorna un objecte Anunci</returns>
    Public Function ConverteixAnunciEnObjecte(resultat As RetornaAnuncis_CategoriaResult) As Anunci

        Dim nouAnunci As New Anunci
        nouAnunci.OmpleDades(resultat)
        Return nouAnunci

    End Function
End Class
End Namespace
