' Calls the stand-in from stubs/, started here on a free loopback port, through both clients of src/.
' The stand-in prints each call with its arguments; where both clients have an operation, the same
' call through each must print the same line, so the main client's message types send what V2 sends.
Public Class PruebasClientes
    Private ReadOnly correo As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly banners As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly consola As New StringWriter
    Private direccion As String
    Private servicio As Servicio

    <OneTimeSetUp>
    Public Sub Iniciar()
        Directory.CreateDirectory(correo)
        Directory.CreateDirectory(banners)
        ' The two files give two banner rows; the two bytes of b.png are what the banner test
        ' compares.
        File.WriteAllBytes(Path.Combine(banners, "a.png"), {1, 2, 3})
        File.WriteAllBytes(Path.Combine(banners, "b.png"), {4, 5})
        Dim puerto As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        puerto.Start()
        ' The trailing slash is required, since HttpListener rejects a prefix that does not end in
        ' one.
        direccion = "http://127.0.0.1:" & CType(puerto.LocalEndpoint, Net.IPEndPoint).Port & "/"
        puerto.Stop()
        Console.SetOut(consola)
        servicio = Arrancar(direccion)
    End Sub

    <OneTimeTearDown>
    Public Sub Terminar()
        servicio.Detener()
        Directory.Delete(correo, True)
        Directory.Delete(banners, True)
    End Sub

    Private Function Arrancar(en As String) As Servicio
        Dim nuevo As New Servicio(New Specialized.NameValueCollection From {
            {"Direccion", en}, {"VersionActual", "2.5.0.0"}, {"CarpetaCorreo", correo},
            {"CarpetaBanners", banners}, {"CadenaConexionNube", "Data Source=pruebas"}})
        nuevo.Iniciar()
        Return nuevo
    End Function

    Private Function Cliente() As ws_gestionContrasenasSoapClient
        Return New ws_gestionContrasenasSoapClient(New BasicHttpBinding, New EndpointAddress(direccion))
    End Function

    Private Function ClienteV2() As V2.ws_gestionContrasenasSoapClient
        Return New V2.ws_gestionContrasenasSoapClient(New BasicHttpBinding, New EndpointAddress(direccion))
    End Function

    ' Makes one call through each client: the stand-in must see the call printed as llamada twice,
    ' and both clients must get the same answer.
    Private Function Ambos(Of T)(llamada As String, principal As Func(Of ws_gestionContrasenasSoapClient, T), segundo As Func(Of V2.ws_gestionContrasenasSoapClient, T)) As T
        ' This clears earlier output so that only these two calls are compared.
        consola.GetStringBuilder().Clear()
        ' The main client goes first, so its line comes first in the expected text.
        Dim resultado = principal(Cliente())
        Assert.That(segundo(ClienteV2()), [Is].EqualTo(resultado))
        Assert.That(consola.ToString(), [Is].EqualTo(llamada & Environment.NewLine & llamada & Environment.NewLine))
        Return resultado
    End Function

    <Test>
    Public Sub NuevoUsuarioPasarelaPagoNoPagaNada()
        Assert.That(Ambos("nuevoUsuarioPasarelaPago(Nombre=Ana, email=ana@example.com, mimporte=9.95)",
            Function(c) c.nuevoUsuarioPasarelaPago("Ana", "ana@example.com", 9.95),
            Function(c) c.nuevoUsuarioPasarelaPago("Ana", "ana@example.com", 9.95)), [Is].EqualTo("No se ha realizado ningún pago"))
    End Sub

    <Test>
    Public Sub LicenciaActivadaProgramaRechaza()
        ' A Date built from year, month and day has Kind Unspecified, so fechaInst is sent and
        ' printed with no offset.
        Dim fecha As New Date(2026, 1, 2)
        Assert.That(Ambos("licenciaActivadaPrograma(codigoLicencias=L-1, fechaInst=2026-01-02T00:00:00, Nombre=Ana, email=ana@example.com, empresa=Empresa, telefono=600, cod=C, codEncriptado=E)",
            Function(c) c.licenciaActivadaPrograma("L-1", fecha, "Ana", "ana@example.com", "Empresa", "600", "C", "E"),
            Function(c) c.licenciaActivadaPrograma("L-1", fecha, "Ana", "ana@example.com", "Empresa", "600", "C", "E")), [Is].False)
    End Sub

    <Test>
    Public Sub ComprobarAutorizadoNoAutoriza()
        Assert.That(Ambos("comprobarAutorizado(mcodigoLicencia=L-1)",
            Function(c) c.comprobarAutorizado("L-1"), Function(c) c.comprobarAutorizado("L-1")), [Is].EqualTo("Licencia no autorizada"))
    End Sub

    <Test>
    Public Sub EnviarEmailLicenciaEscribeElCorreo()
        ' Files already in the folder are set aside, since other tests write to the same folder in
        ' any order.
        Dim antes = Directory.GetFiles(correo)
        Assert.That(Ambos("enviarEmailLicencia(Mensaje=Su licencia L-1, EMailDestino=cliente@example.com, EMailTecnicoDeAviso=tecnico@example.com)",
            Function(c) c.enviarEmailLicencia("Su licencia L-1", "cliente@example.com", "tecnico@example.com"),
            Function(c) c.enviarEmailLicencia("Su licencia L-1", "cliente@example.com", "tecnico@example.com")), [Is].True)
        Dim nuevos = Directory.GetFiles(correo).Except(antes).ToArray()
        ' Two new files are expected: one per client call, each message written once to the pickup
        ' folder with both recipients.
        Assert.That(nuevos, Has.Length.EqualTo(2))
        For Each archivo In nuevos
            Assert.That(File.ReadAllText(archivo), Does.Contain("Su licencia L-1").And.Contain("cliente@example.com").And.Contain("tecnico@example.com"))
        Next
    End Sub

    <Test>
    Public Sub AsignarLicenciaAMonopuestosBellanorRechazaEnAmbasFormas()
        ' This does not go through Ambos because V2 also sends EmpresaMD5, so the two printed
        ' lines differ, while both answers are False.
        consola.GetStringBuilder().Clear()
        Assert.That(Cliente().asignarLicenciaAMonopuestosBellanor("L-1"), [Is].False)
        Assert.That(ClienteV2().asignarLicenciaAMonopuestosBellanor("L-1", "MD5"), [Is].False)
        Assert.That(consola.ToString(), [Is].EqualTo("asignarLicenciaAMonopuestosBellanor(Licencia=L-1)" & Environment.NewLine &
            "asignarLicenciaAMonopuestosBellanor(Licencia=L-1, EmpresaMD5=MD5)" & Environment.NewLine))
    End Sub

    <Test>
    Public Sub LicenciaMultipuestoRechaza()
        Assert.That(Ambos("LicenciaMultipuesto(Licencia=L-1)",
            Function(c) c.LicenciaMultipuesto("L-1"), Function(c) c.LicenciaMultipuesto("L-1")), [Is].False)
    End Sub

    <Test>
    Public Sub LicenciaLibreRechaza()
        Assert.That(Ambos("LicenciaLibre(Licencia=L-1)",
            Function(c) c.LicenciaLibre("L-1"), Function(c) c.LicenciaLibre("L-1")), [Is].False)
    End Sub

    <Test>
    Public Sub ActualizarSioNoSoloConUnaVersionAnterior()
        Assert.That(Ambos("actualizarSioNo(miVersion=2.4.9, miLicencia=L-1)",
            Function(c) c.actualizarSioNo("2.4.9", "L-1"), Function(c) c.actualizarSioNo("2.4.9", "L-1")), [Is].True)
        Assert.That(Ambos("actualizarSioNo(miVersion=2.5.0.0, miLicencia=L-1)",
            Function(c) c.actualizarSioNo("2.5.0.0", "L-1"), Function(c) c.actualizarSioNo("2.5.0.0", "L-1")), [Is].False)
    End Sub

    <Test>
    Public Sub VersionAInstalarEsLaMasNueva()
        Assert.That(Ambos("VersionAInstalar(miVersion=1.0)",
            Function(c) c.VersionAInstalar("1.0"), Function(c) c.VersionAInstalar("1.0")), [Is].EqualTo("2.5.0.0"))
        Assert.That(Cliente().VersionAInstalar("3.0"), [Is].EqualTo("3.0"))
    End Sub

    <Test>
    Public Sub VersionActualEsLaConfigurada()
        Assert.That(Ambos("VersionActual()", Function(c) c.VersionActual(), Function(c) c.VersionActual()), [Is].EqualTo("2.5.0.0"))
    End Sub

    <Test>
    Public Sub ObtenerIdEmpresaNoDaEmpresa()
        Assert.That(ClienteV2().obtenerIdEmpresa("L-1"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub DevolverImagenesBannerDaUnaFilaPorArchivo()
        ' The rows are sorted by name because Directory.GetFiles gives no fixed order.
        Dim filas = ClienteV2().DevolverImagenesBanner("L-1").Tables(0).Rows.Cast(Of Data.DataRow)().OrderBy(Function(f) f("Nombre")).ToArray()
        Assert.That(filas.Select(Function(f) f("Nombre")), [Is].EqualTo({"a.png", "b.png"}))
        ' After sorting, row 1 is b.png, and its bytes must come back unchanged through the
        ' DataSet.
        Assert.That(filas(1)("Imagen"), [Is].EqualTo(New Byte() {4, 5}))
    End Sub

    <Test>
    Public Sub SoyPremiumRechaza()
        Assert.That(ClienteV2().SoyPremium("L-1"), [Is].False)
    End Sub

    <Test>
    Public Sub CadenaConexionNubeEsLaConfigurada()
        Assert.That(ClienteV2().CadenaConexionNube(), [Is].EqualTo("Data Source=pruebas"))
    End Sub

    <Test>
    Public Sub AsignarTecnicoALicenciaSeRechaza()
        Dim fallo = Assert.Throws(Of FaultException)(Sub() ClienteV2().AsignarTecnicoALicencia("L-1", 3, "tecnico", "clave"))
        Assert.That(fallo.Message, Does.Contain("Licencia rechazada"))
    End Sub

    <Test>
    Public Sub GetIPAddressEsLaDelLlamante()
        Assert.That(ClienteV2().GetIPAddress(), [Is].EqualTo("127.0.0.1"))
    End Sub

    <Test>
    Public Sub ElEndpointSeTomaDeLaConfiguracion()
        ' This constructor takes the binding of the endpoint named principal in App.config but
        ' uses the test's address.
        Assert.That(New ws_gestionContrasenasSoapClient("principal", direccion).VersionActual(), [Is].EqualTo("2.5.0.0"))
        Dim clientes = CType(System.Configuration.ConfigurationManager.GetSection("system.serviceModel/client"), Configuration.ClientSection)
        Dim configurado = Arrancar(clientes.Endpoints(0).Address.ToString())
        Try
            Assert.That(New ws_gestionContrasenasSoapClient().VersionActual(), [Is].EqualTo("2.5.0.0"))
            Assert.That(New V2.ws_gestionContrasenasSoapClient().LicenciaLibre("L-1"), [Is].False)
        Finally
            configurado.Detener()
        End Try
    End Sub

    <Test>
    Public Sub UnaVersionIlegibleLlegaComoFaultAAmbosClientes()
        Assert.Throws(Of FaultException)(Sub() Cliente().actualizarSioNo("dos", "L-1"))
        Assert.Throws(Of FaultException)(Sub() ClienteV2().VersionAInstalar(""))
    End Sub

    <Test>
    Public Sub EnviarEmailLicenciaSinDireccionNoEscribe()
        Dim antes = Directory.GetFiles(correo).Length
        Assert.That(Ambos("enviarEmailLicencia(Mensaje=Hola, EMailDestino=, EMailTecnicoDeAviso=)",
            Function(c) c.enviarEmailLicencia("Hola", "", ""), Function(c) c.enviarEmailLicencia("Hola", "", "")), [Is].False)
        Assert.That(Directory.GetFiles(correo), Has.Length.EqualTo(antes))
    End Sub
End Class
