' Keeps a translation table: Traduccion is a list of Frases groups, and each group is a named list
' of Frase entries that hold one phrase id with its text in seven languages. Traduccion saves and
' loads itself as XML. Frases.Obtener finds a phrase by id and picks the text for a language code.
' The public fields and the empty constructors are what XmlSerializer needs to read and write
' these types.
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Cultura
<Serializable(), ClassInterface(ClassInterfaceType.None)> _
Public Class Traduccion
    Inherits List(Of Frases)

    Public Idioma As String
    Public Sub Guardar(ruta As String)
        Dim xms As New XmlSerializer(Me.GetType)
        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim fs As New MemoryStream
        Try
            xms.Serialize(fs, Me)
        Catch ex As Exception
            Throw
        End Try
        fs.Close()
        File.WriteAllBytes(ruta, fs.ToArray())
    End Sub

    Public Sub Cargar(ruta As String)
        ' A missing file leaves the list and Idioma unchanged.
        If File.Exists(ruta) Then
            Dim cargada As New Traduccion
            Dim xms As XmlSerializer = New XmlSerializer(cargada.GetType)
            Dim fs As FileStream = New FileStream(ruta, FileMode.Open)
            Try
                ' On failure the error is swallowed, so nothing is added and Idioma becomes
                ' Nothing.
                cargada = DirectCast(xms.Deserialize(fs), Traduccion)
            Catch ex As Exception

            End Try
            fs.Close()
            ' The groups are appended, so loading twice into the same instance repeats every
            ' group.
            Me.AddRange(cargada)
            Me.Idioma = cargada.Idioma
        End If
    End Sub

    Public Sub New(ruta As String)
        Cargar(ruta)
    End Sub

    Public Sub New()

    End Sub

End Class

<Serializable(), ClassInterface(ClassInterfaceType.None)> _
Public Class Frases
    Inherits List(Of Frase)

    Public Nombre As String
    ''' <summary>
    ''' The first Frase whose Id matches wins. Any code not listed falls back to ES, so Obtener("x",
    ''' "pt") returns the Spanish text. An unknown id returns "".
    ''' </summary>
    Public Function Obtener(id As String, Optional lang As String = "es") As String
        Dim res = ""
        For Each f As Frase In Me
            If f.Id = id Then
                Select Case lang
                    Case "en"
                        res = f.EN
                    Case "de"
                        res = f.DE
                    Case "fr"
                        res = f.FR
                    Case "eu"
                        res = f.EU
                    Case "gl"
                        res = f.GL
                    Case "ca"
                        res = f.CA
                    Case Else
                        res = f.ES
                End Select
                Exit For
            End If
        Next
        Return res
    End Function

    Public Sub New(nombre As String, fs As Frase())
        Me.Nombre = nombre
        Me.AddRange(fs)
    End Sub

    Public Sub New()

    End Sub
End Class

<Serializable(), ClassInterface(ClassInterfaceType.None)> _
Public Class Frase
    ''' <summary>
    ''' These public fields are what XmlSerializer writes as the phrase's elements.
    ''' </summary>
    Public Id, ES, EN, DE, FR, GL, EU, CA As String

    Public Sub New(id As String, es As String, en As String,
                   de As String, fr As String, gl As String, eu As String, ca As String)
        Me.Id = id
        Me.ES = es
        Me.EN = en
        Me.CA = ca
        Me.EU = eu
        Me.GL = gl
        Me.FR = fr
        Me.DE = de
    End Sub

    Public Sub New()

    End Sub
End Class
End Namespace
