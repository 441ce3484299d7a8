Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Namespace Funciones
Public Module Manipular

    ''' <summary>
    ''' Codifica o decodifica un string.
    ''' </summary>
    ''' <param name="texto">Texto a codificar o decodificar.</param>
    ''' <param name="enc">Defina true para codificar, false para decodificar</param>
    ''' <returns>Devuelve el texto codificado o decodificado</returns>
    ''' <remarks></remarks>
    Public Function Ncriptacion(ByVal texto As String, ByVal enc As Boolean) As String
        Dim tx As String = ""
        Try
            If enc Then
                tx = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(texto))
            Else
                tx = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(texto))
            End If
        Catch ex As Exception
            tx = texto
        End Try

        Return tx
    End Function

    ''' <summary>
    ''' Genera un ID de un texto al que se añade un string que actua de hash.
    ''' </summary>
    ''' <param name="texto">Texto a generar el ID.</param>
    ''' <param name="hash">Texto hash añadido al texto para generar el ID</param>
    ''' <returns>Retorna una string correspondiete al Código de Integridad
    ''' de SHA1</returns>
    Public Function GenerarID(ByVal texto As String, hash As String) As String
        Dim sha As New SHA1CryptoServiceProvider
        ' texto and hash are joined before hashing, so moving characters between them can give the
        ' same ID.
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(texto & hash)
        Dim huella() As Byte = sha.ComputeHash(bytes)
        Dim id As String = ""
        For Each b As Byte In huella
            ' "x2" writes each byte as two lowercase hex digits, so byte 10 gives "0a" and the
            ' 20-byte SHA-1 gives 40 characters.
            id &= b.ToString("x2")
        Next
        Return id
    End Function

    ''' <summary>
    ''' Valida que un nombre sea un nombre de host válido.
    ''' </summary>
    ''' <param name="host">Nombre de host a validar.</param>
    ''' <returns>True si el host es válido. False en caso contrario.</returns>
    Public Function NombreDeHostValido(host As String) As Boolean
        ' The pattern only needs one dot anywhere, so "a." and "." both pass. A Nothing host
        ' throws.
        Dim regex As New Regex("^(.*)\.(.*)$")
        Return regex.IsMatch(host)
    End Function


    ''' <summary>
    ''' Esta funcion devuelve un substring del texto que se le pasa entre los
    ''' substrings de entrada inicio y fin, a partir del primer caracter o una
    ''' posicion opcional pasado por parametro.
    ''' </summary>
    ''' <param name="texto">Texto a validar</param>
    ''' <param name="inicio">valor de busqueda de inicio del substring que se quiere obtener</param>
    ''' <param name="fin">valor de busqueda de fin del substring que se quiere obtener</param>
    ''' <param name="posicion">posicion del caracter desde el que empezar a buscar (0 por defecto)</param>
    ''' <returns>Devuelve un string que contiene lo extraido, o una cadena vacia si no encontro nada</returns>
    Public Function Entre(ByVal texto As String, ByVal inicio As String, ByVal fin As String, Optional ByVal posicion As Integer = 0) As String
        Dim tamanio As Integer = inicio.Length
        Dim pi As Integer
        Dim pf As Integer
        Dim cadena As String = ""
        pi = texto.IndexOf(inicio, posicion)
        ' fin is looked for only after a found inicio; otherwise pf stays 0 and the check below
        ' returns "".
        If pi <> -1 Then pf = texto.IndexOf(fin, pi + tamanio)
        If pi <> -1 And pf <> -1 Then
            ' Example: texto "a[xy]b", inicio "[", fin "]" gives pi 1, pf 4, Substring(2, 2) =
            ' "xy".
            cadena = texto.Substring(pi + tamanio, pf - (pi + tamanio))
        End If
        Return cadena
    End Function
End Module
End Namespace
