' Stand-in for the remote licensing and update service that the clients in src/ call: a licence
' server and payment gateway, not rebuilt. It answers the SOAP 1.1 document/literal messages of both
' clients on a loopback address. Licence checks always refuse and the payment gateway pays nothing;
' versions, the e-mail (into a pickup folder), the connection string, the caller's address and the
' banner images (files of a folder) are answered from the settings in App.config.
Public Class Servicio
    Const Soap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const Tempuri As String = "http://tempuri.org/"

    Private ReadOnly ajustes As NameValueCollection
    Private ReadOnly escucha As New HttpListener

    Public Sub New(ajustes As NameValueCollection)
        Me.ajustes = ajustes
        escucha.Prefixes.Add(ajustes("Direccion"))
    End Sub

    Public Sub Iniciar()
        escucha.Start()
        Dim hilo As New Threading.Thread(AddressOf Atender) With {.IsBackground = True}
        hilo.Start()
    End Sub

    Public Sub Detener()
        escucha.Close()
    End Sub

    Private Sub Atender()
        Do
            Dim contexto As HttpListenerContext
            Try
                contexto = escucha.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                Return
            End Try
            Dim respuesta As XElement
            Try
                respuesta = Responder(contexto.Request)
                contexto.Response.StatusCode = 200
            Catch ex As Exception
                Console.WriteLine("  fault: " & ex.Message)
                respuesta = New XElement(XName.Get("Fault", Soap),
                    New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
                contexto.Response.StatusCode = 500
            End Try
            Dim sobre As New XElement(XName.Get("Envelope", Soap), New XAttribute(XNamespace.Xmlns + "soap", Soap),
                New XElement(XName.Get("Body", Soap), respuesta))
            contexto.Response.ContentType = "text/xml; charset=utf-8"
            Dim bytes = Text.Encoding.UTF8.GetBytes(sobre.ToString(SaveOptions.DisableFormatting))
            contexto.Response.OutputStream.Write(bytes, 0, bytes.Length)
            contexto.Response.Close()
        Loop
    End Sub

    ' Picks the operation from the SOAPAction header and its arguments from the body's elements.
    Private Function Responder(peticion As HttpListenerRequest) As XElement
        Dim operacion = peticion.Headers("SOAPAction").Trim(""""c).Substring(Tempuri.Length)
        Dim cuerpo = XDocument.Load(peticion.InputStream).Root.Element(XName.Get("Body", Soap)).Elements().First()
        Dim args = cuerpo.Elements().ToDictionary(Function(e) e.Name.LocalName, Function(e) e.Value)
        Console.WriteLine(operacion & "(" & String.Join(", ", args.Select(Function(a) a.Key & "=" & a.Value)) & ")")
        Dim arg = Function(nombre As String) If(args.ContainsKey(nombre), args(nombre), Nothing)
        Dim actual = Version.Parse(ajustes("VersionActual"))
        Dim resultado As Object
        Select Case operacion
            Case "licenciaActivadaPrograma", "asignarLicenciaAMonopuestosBellanor", "LicenciaMultipuesto", "LicenciaLibre", "SoyPremium"
                resultado = False
            Case "comprobarAutorizado"
                resultado = "Licencia no autorizada"
            Case "obtenerIdEmpresa"
                resultado = 0
            Case "AsignarTecnicoALicencia"
                Throw New InvalidOperationException("Licencia rechazada")
            Case "nuevoUsuarioPasarelaPago"
                resultado = "No se ha realizado ningún pago"
            Case "VersionActual"
                resultado = actual.ToString()
            Case "VersionAInstalar"
                resultado = If(actual > Version.Parse(arg("miVersion")), actual.ToString(), arg("miVersion"))
            Case "actualizarSioNo"
                resultado = Version.Parse(arg("miVersion")) < actual
            Case "enviarEmailLicencia"
                resultado = EnviarCorreo(arg("Mensaje"), arg("EMailDestino"), arg("EMailTecnicoDeAviso"))
            Case "CadenaConexionNube"
                resultado = ajustes("CadenaConexionNube")
            Case "GetIPAddress"
                resultado = peticion.RemoteEndPoint.Address.ToString()
            Case "DevolverImagenesBanner"
                resultado = Banners()
            Case Else
                Throw New NotSupportedException("Operación desconocida: " & operacion)
        End Select
        Dim respuesta As New XElement(XName.Get(operacion & "Response", Tempuri))
        If resultado IsNot Nothing Then
            Dim documento As New XDocument
            Using escritor = documento.CreateWriter()
                Dim raiz As New XmlRootAttribute(operacion & "Result") With {.Namespace = Tempuri}
                Call New XmlSerializer(resultado.GetType(), raiz).Serialize(escritor, resultado)
            End Using
            respuesta.Add(documento.Root)
        End If
        Return respuesta
    End Function

    Private Function EnviarCorreo(mensaje As String, destino As String, tecnico As String) As Boolean
        Dim direccion As MailAddress
        Try
            direccion = New MailAddress(destino)
        Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException
            Return False
        End Try
        Dim carpeta = Path.GetFullPath(ajustes("CarpetaCorreo"))
        Directory.CreateDirectory(carpeta)
        Using correo As New MailMessage(New MailAddress("licencias@localhost"), direccion)
            If Not String.IsNullOrEmpty(tecnico) Then correo.To.Add(tecnico)
            correo.Subject = "Licencia"
            correo.Body = mensaje
            Using smtp As New SmtpClient With {.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = carpeta}
                smtp.Send(correo)
            End Using
        End Using
        Return True
    End Function

    Private Function Banners() As DataSet
        Dim tabla As New DataTable("Banners")
        tabla.Columns.Add("Nombre", GetType(String))
        tabla.Columns.Add("Imagen", GetType(Byte()))
        Dim carpeta = ajustes("CarpetaBanners")
        If Directory.Exists(carpeta) Then
            For Each archivo In Directory.GetFiles(carpeta)
                tabla.Rows.Add(Path.GetFileName(archivo), File.ReadAllBytes(archivo))
            Next
        End If
        Dim datos As New DataSet("Banners")
        datos.Tables.Add(tabla)
        Return datos
    End Function
End Class

Module Programa
    Sub Main()
        Dim servicio As New Servicio(Configuration.ConfigurationManager.AppSettings)
        servicio.Iniciar()
        Console.WriteLine("Servicio de licencias (stand-in) en " & Configuration.ConfigurationManager.AppSettings("Direccion") & "; Enter para terminar.")
        ' Without a console to read, it runs until the process ends.
        If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        servicio.Detener()
    End Sub
End Module
