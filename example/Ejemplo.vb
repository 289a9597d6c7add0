' Calls the licensing service through both clients, with the endpoint of App.config.
' Arguments: installed version, licence code, destination e-mail.
Module Ejemplo
    Sub Main(args As String())
        ' Fewer than three arguments make this indexing throw IndexOutOfRangeException before any
        ' call is made.
        Dim miVersion = args(0), licencia = args(1), email = args(2)
        Dim cliente As New ws_gestionContrasenasSoapClient()
        Console.WriteLine("VersionActual: " & cliente.VersionActual())
        Console.WriteLine("actualizarSioNo: " & cliente.actualizarSioNo(miVersion, licencia))
        Console.WriteLine("licenciaActivadaPrograma: " & cliente.licenciaActivadaPrograma(licencia, Date.Today, "Nombre", email, "Empresa", "600000000", "", ""))
        Console.WriteLine("enviarEmailLicencia: " & cliente.enviarEmailLicencia("Licencia " & licencia, email, ""))
        ' Close shuts this client's channel before the second client opens its own; it throws if
        ' the channel is faulted.
        cliente.Close()

        Dim clienteV2 As New V2.ws_gestionContrasenasSoapClient()
        Console.WriteLine("GetIPAddress: " & clienteV2.GetIPAddress())
        ' Only the rows of the first table are counted, so the call fails if the returned DataSet
        ' has no table.
        Console.WriteLine("DevolverImagenesBanner: " & clienteV2.DevolverImagenesBanner(licencia).Tables(0).Rows.Count & " imágenes")
        clienteV2.Close()
    End Sub
End Module
