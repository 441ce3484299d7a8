' Stand-in (stub) for the outside services the project calls, none of which can be reached here:
' TelvoRo's dynamic-IP API and its public-address lookups, and Welronor's SOAP services
' reportar.asmx (error reports), Sync.asmx (settings sync) and actualizador.asmx (updates).
' It listens on http://127.0.0.1:PORT/ and keeps its state in the data folder given at its start:
'   Servicios.exe PORT DATA
'   DATA/cuentas.txt          accounts, a line each: user key host1 host2 ...
'   DATA/actualizaciones.txt  each accepted update: host address
'   DATA/informes/N.txt       each error report: key, user, topic, text
'   DATA/sync/usuarios.txt    sync users, a line each: user mail password; DATA/sync/USER.xml their pack
'   DATA/paquetes/*.xml       update packages (Paquete XML, as the updater reads with "file:")
Public Module Servicios

    Private datos As String
    Private ReadOnly sobre As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    Sub Main(ByVal args As String())
        datos = Path.GetFullPath(args(1))
        Directory.CreateDirectory(datos)
        Dim l As New HttpListener
        l.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        l.Start()
        Console.WriteLine("Servicios en http://127.0.0.1:" & args(0) & "/ datos en " & datos)
        Do
            Dim c As HttpListenerContext = l.GetContext()
            Dim respuesta As String
            Dim tipo As String = "text/xml; charset=utf-8"
            Try
                Dim cuerpo As String = New StreamReader(c.Request.InputStream).ReadToEnd()
                Dim ruta As String = c.Request.Url.AbsolutePath.ToLower()
                If ruta.Contains("dynamicip") Then
                    respuesta = DynamicIP(Web.HttpUtility.ParseQueryString(cuerpo))
                ElseIf ruta.EndsWith(".asmx") Then
                    respuesta = Soap(ruta, XDocument.Parse(cuerpo))
                Else
                    respuesta = c.Request.RemoteEndPoint.Address.ToString()
                    tipo = "text/plain"
                End If
            Catch ex As Exception
                ' In this stub, any exception, such as an unknown operation or malformed XML,
                ' yields status 500 with the bare message labelled text/xml; a SOAP 1.1 service
                ' reports failures as a soap:Fault inside an envelope, which this stub never
                ' writes.
                c.Response.StatusCode = 500
                respuesta = ex.Message
            End Try
            Dim b As Byte() = Text.Encoding.UTF8.GetBytes(respuesta)
            c.Response.ContentType = tipo
            c.Response.OutputStream.Write(b, 0, b.Length)
            c.Response.Close()
        Loop
    End Sub

    ' TelvoRo: POST user, password, host, ip
    Private Function DynamicIP(ByVal f As Specialized.NameValueCollection) As String
        Dim fallo As String = Nothing
        Dim usr As String = f("user"), pass As String = f("password"), host As String = f("host"), ip As String = f("ip")
        Dim cuenta As String() = Nothing
        If String.IsNullOrEmpty(usr) OrElse String.IsNullOrEmpty(pass) OrElse String.IsNullOrEmpty(host) OrElse String.IsNullOrEmpty(ip) Then
            fallo = "Datos incorrectos"
        Else
            If File.Exists(Path.Combine(datos, "cuentas.txt")) Then
                cuenta = File.ReadAllLines(Path.Combine(datos, "cuentas.txt")).Select(Function(x) x.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)).FirstOrDefault(Function(x) x.Length > 1 AndAlso x(0) = usr)
            End If
            Dim dir As IPAddress = Nothing
            If cuenta Is Nothing Then
                fallo = "Nombre de usuario incorrecto"
            ElseIf cuenta(1) <> pass Then
                fallo = "Clave incorrecta"
            ElseIf Not cuenta.Skip(2).Contains(host) Then
                fallo = "No se permite modificar el dominio: " & host
            ElseIf ip.Split("."c).Length <> 4 OrElse Not IPAddress.TryParse(ip, dir) Then
                fallo = "Dirección IP incorreca"
            End If
        End If
        If fallo Is Nothing Then
            File.AppendAllText(Path.Combine(datos, "actualizaciones.txt"), host & " " & ip & vbLf)
            Return New XElement("dynamicip", New XElement("ok", "true"), New XElement("mensaje", host & " → " & ip)).ToString()
        End If
        Return New XElement("dynamicip", New XElement("ok", "false"), New XElement("mensaje", fallo)).ToString()
    End Function

    ' SOAP 1.1 document/literal wrapped: the body's element names the operation, its children the parameters
    Private Function Soap(ByVal ruta As String, ByVal peticion As XDocument) As String
        Dim op As XElement = peticion.Root.Element(sobre + "Body").Elements().First()
        Dim ns As XNamespace = op.Name.Namespace
        Dim p = Function(n As String) CStr(op.Element(ns + n))
        Dim resultado As Object = Nothing
        Select Case op.Name.LocalName
            Case "Reportar"
                Dim dir As String = Path.Combine(datos, "informes")
                Directory.CreateDirectory(dir)
                Dim n As Integer = Directory.GetFiles(dir).Length + 1
                File.WriteAllLines(Path.Combine(dir, n & ".txt"), {p("clave"), p("usr"), p("tema"), p("tx")})
                resultado = CStr(n)
            Case "Registrar", "Registrado", "Subir", "Bajar"
                resultado = Sync(op.Name.LocalName, p, op.Element(ns + "sb"), ns)
            Case "Buscar"
                resultado = Buscar(p("nombre"), p("version"), ns)
            Case "Descargar"
                Dim m As XElement = op.Element(ns + "manifiesto")
                Dim paquete As XElement = Paquetes().FirstOrDefault(Function(x) Manifiesto(x, "Nombre") = CStr(m.Element(ns + "Nombre")) AndAlso Manifiesto(x, "Version") = CStr(m.Element(ns + "Version")))
                If paquete IsNot Nothing Then resultado = New XElement(ns + "x", paquete.Elements())
            Case Else
                Throw New ArgumentException("Operación desconocida: " & op.Name.LocalName)
        End Select
        Dim res As New XElement(ns + (op.Name.LocalName & "Response"))
        If TypeOf resultado Is XElement Then
            Dim r As XElement = CType(resultado, XElement)
            r.Name = ns + (op.Name.LocalName & "Result")
            res.Add(r)
        ElseIf resultado IsNot Nothing Then
            res.Add(New XElement(ns + (op.Name.LocalName & "Result"), resultado))
        End If
        Return New XDocument(New XElement(sobre + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", sobre.NamespaceName), New XElement(sobre + "Body", res))).ToString()
    End Function

    Private Function Sync(ByVal op As String, ByVal p As Func(Of String, String), ByVal sb As XElement, ByVal ns As XNamespace) As Object
        Dim dir As String = Path.Combine(datos, "sync")
        Directory.CreateDirectory(dir)
        Dim lista As String = Path.Combine(dir, "usuarios.txt")
        Dim usuarios = If(File.Exists(lista), File.ReadAllLines(lista), New String() {}).Select(Function(x) x.Split(" "c)).Where(Function(x) x.Length = 3)
        Dim usuario As String() = usuarios.FirstOrDefault(Function(x) x(0) = p("usr"))
        Dim pack As String = Path.Combine(dir, p("usr") & ".xml")
        Select Case op
            Case "Registrar"
                If usuario IsNot Nothing Then Return "ERROR: El usuario ya existe"
                File.AppendAllText(lista, p("usr") & " " & p("mail") & " " & p("pss") & vbLf)
                Return "OK"
            Case "Registrado"
                Return If(usuario IsNot Nothing, "true", "false")
            Case "Subir"
                If usuario Is Nothing Then Return "ERROR: Usuario no registrado"
                If usuario(2) <> p("pass") Then Return "ERROR: Contraseña incorrecta"
                sb.Save(pack)
                Return "OK"
            Case Else
                If usuario Is Nothing OrElse usuario(2) <> p("pass") OrElse Not File.Exists(pack) Then Return Nothing
                Return XElement.Load(pack)
        End Select
    End Function

    Private Function Paquetes() As IEnumerable(Of XElement)
        Dim dir As String = Path.Combine(datos, "paquetes")
        If Not Directory.Exists(dir) Then Return New XElement() {}
        Return Directory.GetFiles(dir, "*.xml").Select(Function(x) XElement.Load(x))
    End Function

    Private Function Manifiesto(ByVal paquete As XElement, ByVal campo As String) As String
        Return CStr(paquete.Elements().First(Function(x) x.Name.LocalName = "Manifiesto").Elements().First(Function(x) x.Name.LocalName = campo))
    End Function

    ' The newest package of that name above the given version, else a manifest with version 0.0.0.0
    Private Function Buscar(ByVal nombre As String, ByVal version As String, ByVal ns As XNamespace) As XElement
        Dim minima As Version = New Version(version)
        Dim mejor As XElement = Paquetes().Where(Function(x) Manifiesto(x, "Nombre") = nombre AndAlso New Version(Manifiesto(x, "Version")) > minima).OrderByDescending(Function(x) New Version(Manifiesto(x, "Version"))).FirstOrDefault()
        If mejor IsNot Nothing Then Return New XElement(ns + "x", mejor.Elements().First(Function(x) x.Name.LocalName = "Manifiesto").Elements().Select(Function(x) New XElement(ns + x.Name.LocalName, x.Value)))
        Return New XElement(ns + "x", New XElement(ns + "Nombre", nombre), New XElement(ns + "Version", "0.0.0.0"), New XElement(ns + "Cambios", ""))
    End Function

End Module
