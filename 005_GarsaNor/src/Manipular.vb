Option Strict On
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

Public Module Manipular

    ''' <summary>
    ''' Codifica o Decodifica un texto usando Base64
    ''' </summary>
    ''' <param name="texto">Unterminado o codificado</param>
    ''' <param name="enc">True codificar, false, decodificar</param>
    ''' <returns></returns>
    ''' <remarks>Para guardar los datos más tarde, acepta caracteres UTF8!!!</remarks>
    Public Function Ncriptacion(ByVal texto As String, ByVal enc As Boolean) As String
        Dim resultado As String = ""

        Try
            If enc Then
                resultado = Convert.ToBase64String(Encoding.UTF8.GetBytes(texto))
            Else
                resultado = Encoding.UTF8.GetString(Convert.FromBase64String(texto))
            End If
        Catch ex As Exception
            resultado = texto
        End Try
        Return resultado

    End Function

    ''' <summary>
    ''' Genera un identificador único para lo que se quiera, mediante SHA1, se suele
    ''' Pasar el texto mas el hash del objeto que se utilize
    ''' </summary>
    ''' <param name="texto">Base para el identificador</param>
    ''' <param name="hash">Código hash que prodice el objeto que se tratará</param>
    ''' <returns>Identificador exadecimal</returns>
    ''' <remarks></remarks>
    Public Function GenerarID(ByVal texto As String, ByVal hash As String) As String
        Dim Hash_sha1 As New SHA1CryptoServiceProvider
        Dim ByteSourceText As Byte() = Encoding.UTF8.GetBytes(texto & hash)
        Dim ByteHash As Byte() = Hash_sha1.ComputeHash(ByteSourceText)
        Dim id As String = ""
        For Each actual As Byte In ByteHash
            id &= actual.ToString("x2")
        Next
        Return id
    End Function

    ''' <summary>
    ''' Comprueba si un host ee válido
    ''' </summary>
    ''' <param name="host">Texto a analizar</param>
    ''' <returns>Booleano que indica si es valido o no</returns>
    ''' <remarks></remarks>
    Public Function NombreDeHostValido(ByVal host As String) As Boolean
        Dim evalua As New Regex("^(.*)\.(.*)$")
        Return evalua.IsMatch(host)
    End Function


    ''' <summary>
    ''' Lee el texto intermedio entre texto inicio y texto fin
    ''' </summary>
    ''' <param name="texto">Texto a analizar</param>
    ''' <param name="inicio">Texto de inicio</param>
    ''' <param name="fin">Texto de fin</param>
    ''' <returns>Texto intermedio</returns>
    ''' <remarks></remarks>
    Public Function Entre(ByVal texto As String, ByVal inicio As String, ByVal fin As String, Optional ByVal posicion As Integer = 0) As String
        Dim tamano As Integer = inicio.Length, posi, posf As Integer
        Dim cadena As String = ""

        posi = texto.IndexOf(inicio, posicion)
        If posi <> -1 Then posf = texto.IndexOf(fin, posi + tamano)

        Dim encontrado As Boolean
        If posi = -1 OrElse posf = -1 Then
            encontrado = False
        Else
            encontrado = True
        End If
        If encontrado Then cadena = texto.Substring(posi + tamano, posf - (posi + tamano))

        Return cadena

    End Function

End Module
