Option Strict Off
Option Explicit On


Partial Public Class RetornaLlistaCursosAlumneResult
    
    Private _Alumne As String
    
    Private _Curs As String
    
    Private _Nom As String
    
    Private _Id As String
    
    Private _Descripcio As String
    
    Private _DataInici As Date
    
    Private _DataFi As Date
    
    Private _TutorPrincipal As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If (String.Equals(Me._Alumne, value) = false) Then
                Me._Alumne = value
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

'''<summary>
'''There are no comments for RetornaUltimIDResultatTestResult in the schema.
'''</summary>
Partial Public Class RetornaUltimIDResultatTestResult
    
    Private _Column1 As System.Nullable(Of Decimal)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="", Storage:="_Column1", DbType:="Decimal(38,0)")>  _
    Public Property Column1() As System.Nullable(Of Decimal)
        Get
            Return Me._Column1
        End Get
        Set
            If (_Column1.Equals(value) = false) Then
                Me._Column1 = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for ObtenirResultatsTestResult in the schema.
'''</summary>
Partial Public Class ObtenirResultatsTestResult
    
    Private _Expr1 As Integer
    
    Private _Test As Integer
    
    Private _Curs As String
    
    Private _Alumne As String
    
    Private _Realitzat As System.Nullable(Of Date)
    
    Private _Puntuacio As Double
    
    Private _Id As Integer
    
    Private _ResultatTest As Integer
    
    Private _Resposta As Integer
    
    Private _PuntsPerResposta As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Expr1", DbType:="Int NOT NULL")>  _
    Public Property Expr1() As Integer
        Get
            Return Me._Expr1
        End Get
        Set
            If ((Me._Expr1 = value)  _
                        = false) Then
                Me._Expr1 = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If (String.Equals(Me._Alumne, value) = false) Then
                Me._Alumne = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Realitzat", DbType:="Date")>  _
    Public Property Realitzat() As System.Nullable(Of Date)
        Get
            Return Me._Realitzat
        End Get
        Set
            If (_Realitzat.Equals(value) = false) Then
                Me._Realitzat = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Puntuacio", DbType:="Float NOT NULL")>  _
    Public Property Puntuacio() As Double
        Get
            Return Me._Puntuacio
        End Get
        Set
            If ((Me._Puntuacio = value)  _
                        = false) Then
                Me._Puntuacio = value
            End If
        End Set
    End Property
    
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ResultatTest", DbType:="Int NOT NULL")>  _
    Public Property ResultatTest() As Integer
        Get
            Return Me._ResultatTest
        End Get
        Set
            If ((Me._ResultatTest = value)  _
                        = false) Then
                Me._ResultatTest = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Int NOT NULL")>  _
    Public Property Resposta() As Integer
        Get
            Return Me._Resposta
        End Get
        Set
            If ((Me._Resposta = value)  _
                        = false) Then
                Me._Resposta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PuntsPerResposta", DbType:="Float NOT NULL")>  _
    Public Property PuntsPerResposta() As Double
        Get
            Return Me._PuntsPerResposta
        End Get
        Set
            If ((Me._PuntsPerResposta = value)  _
                        = false) Then
                Me._PuntsPerResposta = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaLlistaPreguntesTestResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaPreguntesTestResult
    
    Private _Test As Integer
    
    Private _Pregunta As Integer
    
    Private _Text As String
    
    Private _PuntsRespostaCorrecte As Double
    
    Private _PuntsRespostaIncorrecte As Double
    
    Private _Id As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pregunta", DbType:="Int NOT NULL")>  _
    Public Property Pregunta() As Integer
        Get
            Return Me._Pregunta
        End Get
        Set
            If ((Me._Pregunta = value)  _
                        = false) Then
                Me._Pregunta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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
End Class

'''<summary>
'''There are no comments for RetornaLlistaRespostesPreguntaResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaRespostesPreguntaResult
    
    Private _Id As Integer
    
    Private _Pregunta As Integer
    
    Private _Resposta As Integer
    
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Pregunta", DbType:="Int NOT NULL")>  _
    Public Property Pregunta() As Integer
        Get
            Return Me._Pregunta
        End Get
        Set
            If ((Me._Pregunta = value)  _
                        = false) Then
                Me._Pregunta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Int NOT NULL")>  _
    Public Property Resposta() As Integer
        Get
            Return Me._Resposta
        End Get
        Set
            If ((Me._Resposta = value)  _
                        = false) Then
                Me._Resposta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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

'''<summary>
'''There are no comments for ObtePreguntaDeRespostaResult in the schema.
'''</summary>
Partial Public Class ObtePreguntaDeRespostaResult
    
    Private _Resposta As Integer
    
    Private _Id As Integer
    
    Private _Text As String
    
    Private _PuntsRespostaCorrecte As Double
    
    Private _PuntsRespostaIncorrecte As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Int NOT NULL")>  _
    Public Property Resposta() As Integer
        Get
            Return Me._Resposta
        End Get
        Set
            If ((Me._Resposta = value)  _
                        = false) Then
                Me._Resposta = value
            End If
        End Set
    End Property
    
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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

'''<summary>
'''There are no comments for RetornaLlistaTestRealitzatsResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaTestRealitzatsResult
    
    Private _Test As Integer
    
    Private _Curs As String
    
    Private _Alumne As String
    
    Private _Realitzat As System.Nullable(Of Date)
    
    Private _Puntuacio As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If (String.Equals(Me._Alumne, value) = false) Then
                Me._Alumne = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Realitzat", DbType:="Date")>  _
    Public Property Realitzat() As System.Nullable(Of Date)
        Get
            Return Me._Realitzat
        End Get
        Set
            If (_Realitzat.Equals(value) = false) Then
                Me._Realitzat = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Puntuacio", DbType:="Float NOT NULL")>  _
    Public Property Puntuacio() As Double
        Get
            Return Me._Puntuacio
        End Get
        Set
            If ((Me._Puntuacio = value)  _
                        = false) Then
                Me._Puntuacio = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaLlistaTestRealitzatsAlumneResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaTestRealitzatsAlumneResult
    
    Private _Test As Integer
    
    Private _Curs As String
    
    Private _Alumne As String
    
    Private _Realitzat As System.Nullable(Of Date)
    
    Private _Puntuacio As Double
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If (String.Equals(Me._Alumne, value) = false) Then
                Me._Alumne = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Realitzat", DbType:="Date")>  _
    Public Property Realitzat() As System.Nullable(Of Date)
        Get
            Return Me._Realitzat
        End Get
        Set
            If (_Realitzat.Equals(value) = false) Then
                Me._Realitzat = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Puntuacio", DbType:="Float NOT NULL")>  _
    Public Property Puntuacio() As Double
        Get
            Return Me._Puntuacio
        End Get
        Set
            If ((Me._Puntuacio = value)  _
                        = false) Then
                Me._Puntuacio = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaLlistaRespostesEscollidesResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaRespostesEscollidesResult
    
    Private _Resposta As Integer
    
    Private _PuntsPerResposta As Double
    
    Private _Test As Integer
    
    Private _Curs As String
    
    Private _Alumne As String
    
    Private _Realitzat As System.Nullable(Of Date)
    
    Private _Puntuacio As Double
    
    Private _Text As String
    
    Private _Correcte As Integer
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Resposta", DbType:="Int NOT NULL")>  _
    Public Property Resposta() As Integer
        Get
            Return Me._Resposta
        End Get
        Set
            If ((Me._Resposta = value)  _
                        = false) Then
                Me._Resposta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PuntsPerResposta", DbType:="Float NOT NULL")>  _
    Public Property PuntsPerResposta() As Double
        Get
            Return Me._PuntsPerResposta
        End Get
        Set
            If ((Me._PuntsPerResposta = value)  _
                        = false) Then
                Me._PuntsPerResposta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Alumne", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
    Public Property Alumne() As String
        Get
            Return Me._Alumne
        End Get
        Set
            If (String.Equals(Me._Alumne, value) = false) Then
                Me._Alumne = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Realitzat", DbType:="Date")>  _
    Public Property Realitzat() As System.Nullable(Of Date)
        Get
            Return Me._Realitzat
        End Get
        Set
            If (_Realitzat.Equals(value) = false) Then
                Me._Realitzat = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Puntuacio", DbType:="Float NOT NULL")>  _
    Public Property Puntuacio() As Double
        Get
            Return Me._Puntuacio
        End Get
        Set
            If ((Me._Puntuacio = value)  _
                        = false) Then
                Me._Puntuacio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Text", DbType:="Text NOT NULL", CanBeNull:=false, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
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

'''<summary>
'''There are no comments for ObtenirTestResult in the schema.
'''</summary>
Partial Public Class ObtenirTestResult
    
    Private _IdTest As Integer
    
    Private _Nom As String
    
    Private _DataAlta As Date
    
    Private _Actualitzat As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", DbType:="Int NOT NULL")>  _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set
            If ((Me._IdTest = value)  _
                        = false) Then
                Me._IdTest = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")>  _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set
            If ((Me._DataAlta = value)  _
                        = false) Then
                Me._DataAlta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Actualitzat", DbType:="Date NOT NULL")>  _
    Public Property Actualitzat() As Date
        Get
            Return Me._Actualitzat
        End Get
        Set
            If ((Me._Actualitzat = value)  _
                        = false) Then
                Me._Actualitzat = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaTest_IdResult in the schema.
'''</summary>
Partial Public Class RetornaTest_IdResult
    
    Private _IdTest As Integer
    
    Private _Nom As String
    
    Private _DataAlta As Date
    
    Private _Actualitzat As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", DbType:="Int NOT NULL")>  _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set
            If ((Me._IdTest = value)  _
                        = false) Then
                Me._IdTest = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")>  _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set
            If ((Me._DataAlta = value)  _
                        = false) Then
                Me._DataAlta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Actualitzat", DbType:="Date NOT NULL")>  _
    Public Property Actualitzat() As Date
        Get
            Return Me._Actualitzat
        End Get
        Set
            If ((Me._Actualitzat = value)  _
                        = false) Then
                Me._Actualitzat = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaLlistaTestResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaTestResult
    
    Private _IdTest As Integer
    
    Private _Nom As String
    
    Private _DataAlta As Date
    
    Private _Actualitzat As Date
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", DbType:="Int NOT NULL")>  _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set
            If ((Me._IdTest = value)  _
                        = false) Then
                Me._IdTest = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")>  _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set
            If ((Me._DataAlta = value)  _
                        = false) Then
                Me._DataAlta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Actualitzat", DbType:="Date NOT NULL")>  _
    Public Property Actualitzat() As Date
        Get
            Return Me._Actualitzat
        End Get
        Set
            If ((Me._Actualitzat = value)  _
                        = false) Then
                Me._Actualitzat = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaLlistaTestCursResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaTestCursResult
    
    Private _Id As Integer
    
    Private _Curs As String
    
    Private _Test As Integer
    
    Private _IdTest As Integer
    
    Private _Nom As String
    
    Private _DataAlta As Date
    
    Private _Actualitzat As Date
    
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Test", DbType:="Int NOT NULL")>  _
    Public Property Test() As Integer
        Get
            Return Me._Test
        End Get
        Set
            If ((Me._Test = value)  _
                        = false) Then
                Me._Test = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdTest", DbType:="Int NOT NULL")>  _
    Public Property IdTest() As Integer
        Get
            Return Me._IdTest
        End Get
        Set
            If ((Me._IdTest = value)  _
                        = false) Then
                Me._IdTest = value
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")>  _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set
            If ((Me._DataAlta = value)  _
                        = false) Then
                Me._DataAlta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Actualitzat", DbType:="Date NOT NULL")>  _
    Public Property Actualitzat() As Date
        Get
            Return Me._Actualitzat
        End Get
        Set
            If ((Me._Actualitzat = value)  _
                        = false) Then
                Me._Actualitzat = value
            End If
        End Set
    End Property
End Class

'''<summary>
'''There are no comments for RetornaLlistaUsuarisResult in the schema.
'''</summary>
Partial Public Class RetornaLlistaUsuarisResult
    
    Private _Id As String
    
    Private _Nom As String
    
    Private _Cognoms As String
    
    Private _Direccio As String
    
    Private _Telefon As String
    
    Private _Email As String
    
    Private _DataAlta As Date
    
    Private _Estat As Integer
    
    Private _DataBaixa As System.Nullable(Of Date)
    
    Private _MotiuBaixa As String
    
    Private _Perfil As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="NChar(9) NOT NULL", CanBeNull:=false)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Cognoms", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Cognoms() As String
        Get
            Return Me._Cognoms
        End Get
        Set
            If (String.Equals(Me._Cognoms, value) = false) Then
                Me._Cognoms = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Direccio", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Direccio() As String
        Get
            Return Me._Direccio
        End Get
        Set
            If (String.Equals(Me._Direccio, value) = false) Then
                Me._Direccio = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telefon", DbType:="NChar(9)")>  _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set
            If (String.Equals(Me._Telefon, value) = false) Then
                Me._Telefon = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NChar(20) NOT NULL", CanBeNull:=false)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If (String.Equals(Me._Email, value) = false) Then
                Me._Email = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataAlta", DbType:="Date NOT NULL")>  _
    Public Property DataAlta() As Date
        Get
            Return Me._DataAlta
        End Get
        Set
            If ((Me._DataAlta = value)  _
                        = false) Then
                Me._DataAlta = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Estat", DbType:="Int NOT NULL")>  _
    Public Property Estat() As Integer
        Get
            Return Me._Estat
        End Get
        Set
            If ((Me._Estat = value)  _
                        = false) Then
                Me._Estat = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataBaixa", DbType:="Date")>  _
    Public Property DataBaixa() As System.Nullable(Of Date)
        Get
            Return Me._DataBaixa
        End Get
        Set
            If (_DataBaixa.Equals(value) = false) Then
                Me._DataBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MotiuBaixa", DbType:="NChar(30)")>  _
    Public Property MotiuBaixa() As String
        Get
            Return Me._MotiuBaixa
        End Get
        Set
            If (String.Equals(Me._MotiuBaixa, value) = false) Then
                Me._MotiuBaixa = value
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Perfil", DbType:="NChar(15) NOT NULL", CanBeNull:=false)>  _
    Public Property Perfil() As String
        Get
            Return Me._Perfil
        End Get
        Set
            If (String.Equals(Me._Perfil, value) = false) Then
                Me._Perfil = value
            End If
        End Set
    End Property
End Class
