' Calls a remote SOAP licensing service through WCF: an interface declares ten request/response
' operations, and a client class implements that interface on top of ClientBase. Each operation
' appears twice in the client. One member works at message level and hands the wrapped request
' straight to the base channel. The other takes plain arguments, packs them into a new request
' body, calls the message-level member through the interface and returns the single result field
' from the response body. ClientBase opens the channel on first use, and the client instance keeps
' it until it is closed or aborted.
Option Strict On
Option Explicit On



''' <summary>
''' ConfigurationName is the contract name that an endpoint element in the application
''' configuration must carry; the constructors that take no endpoint name or a configuration
''' name find their endpoint through it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WS.ws_gestionContrasenasSoap")>  _
Public Interface ws_gestionContrasenasSoap
    
    ''' <summary>
    ''' Each Action string is the SOAP action header the service dispatches on, so it must match
    ''' the server's operation exactly or the call is rejected; ReplyAction "*" accepts a reply
    ''' whatever its action header.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/nuevoUsuarioPasarelaPago", ReplyAction:="*")>  _
    Function nuevoUsuarioPasarelaPago(ByVal request As nuevoUsuarioPasarelaPagoRequest) As nuevoUsuarioPasarelaPagoResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/licenciaActivadaPrograma", ReplyAction:="*")>  _
    Function licenciaActivadaPrograma(ByVal request As licenciaActivadaProgramaRequest) As licenciaActivadaProgramaResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/comprobarAutorizado", ReplyAction:="*")>  _
    Function comprobarAutorizado(ByVal request As comprobarAutorizadoRequest) As comprobarAutorizadoResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/enviarEmailLicencia", ReplyAction:="*")>  _
    Function enviarEmailLicencia(ByVal request As enviarEmailLicenciaRequest) As enviarEmailLicenciaResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/asignarLicenciaAMonopuestosBellanor", ReplyAction:="*")>  _
    Function asignarLicenciaAMonopuestosBellanor(ByVal request As asignarLicenciaAMonopuestosBellanorRequest) As asignarLicenciaAMonopuestosBellanorResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LicenciaMultipuesto", ReplyAction:="*")>  _
    Function LicenciaMultipuesto(ByVal request As LicenciaMultipuestoRequest) As LicenciaMultipuestoResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LicenciaLibre", ReplyAction:="*")>  _
    Function LicenciaLibre(ByVal request As LicenciaLibreRequest) As LicenciaLibreResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/actualizarSioNo", ReplyAction:="*")>  _
    Function actualizarSioNo(ByVal request As actualizarSioNoRequest) As actualizarSioNoResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VersionAInstalar", ReplyAction:="*")>  _
    Function VersionAInstalar(ByVal request As VersionAInstalarRequest) As VersionAInstalarResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VersionActual", ReplyAction:="*")>  _
    Function VersionActual(ByVal request As VersionActualRequest) As VersionActualResponse
End Interface

''' <summary>
''' The DebuggerStepThrough attribute makes the debugger step over these members when stepping
''' in from caller code.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class ws_gestionContrasenasSoapClient
    Inherits System.ServiceModel.ClientBase(Of winCRM_Actualizador.WS.ws_gestionContrasenasSoap)
    Implements winCRM_Actualizador.WS.ws_gestionContrasenasSoap
    
    ''' <summary>
    ''' Uses the endpoint configured for this contract, which works only when the configuration
    ''' holds exactly one such endpoint; with none or several, construction fails.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Picks the configured endpoint whose name attribute equals the given value.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Keeps the named endpoint's binding but replaces its address; the string is turned into
    ''' an EndpointAddress, so it must be a valid absolute URI.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Needs no configuration file, because the caller supplies both binding and address.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' The EditorBrowsable Advanced setting hides this message-level member from IntelliSense,
    ''' so the plain-argument overload below is the one that shows up.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function nuevoUsuarioPasarelaPago(ByVal request As nuevoUsuarioPasarelaPagoRequest) As nuevoUsuarioPasarelaPagoResponse Implements ws_gestionContrasenasSoap.nuevoUsuarioPasarelaPago
        ' Faults and transport errors from the channel reach the caller as exceptions, because
        ' none of these members catch them; a client whose channel has faulted must be aborted
        ' and replaced, not reused.
        Return MyBase.Channel.nuevoUsuarioPasarelaPago(request)
    End Function
    
    ''' <summary>
    ''' Sends name, e-mail and amount, and returns whatever string the service places in the
    ''' result field.
    ''' </summary>
    Public Function nuevoUsuarioPasarelaPago(ByVal Nombre As String, ByVal email As String, ByVal mimporte As Double) As String
        Dim inValue As nuevoUsuarioPasarelaPagoRequest = New nuevoUsuarioPasarelaPagoRequest
        inValue.Body = New nuevoUsuarioPasarelaPagoRequestBody
        inValue.Body.Nombre = Nombre
        inValue.Body.email = email
        inValue.Body.mimporte = mimporte
        ' Casting to the interface routes the call to the member that implements it, whatever
        ' that member is called here, rather than letting it resolve to this overload by name.
        Dim retVal As nuevoUsuarioPasarelaPagoResponse = CType(Me,ws_gestionContrasenasSoap).nuevoUsuarioPasarelaPago(inValue)
        Return retVal.Body.nuevoUsuarioPasarelaPagoResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function licenciaActivadaPrograma(ByVal request As licenciaActivadaProgramaRequest) As licenciaActivadaProgramaResponse Implements ws_gestionContrasenasSoap.licenciaActivadaPrograma
        Return MyBase.Channel.licenciaActivadaPrograma(request)
    End Function
    
    ''' <summary>
    ''' Copies all eight arguments into the body unchanged; fechaInst is a Date value type, so a
    ''' value always goes out even when the caller did not set it on purpose.
    ''' </summary>
    Public Function licenciaActivadaPrograma(ByVal codigoLicencias As String, ByVal fechaInst As Date, ByVal Nombre As String, ByVal email As String, ByVal empresa As String, ByVal telefono As String, ByVal cod As String, ByVal codEncriptado As String) As Boolean
        Dim inValue As licenciaActivadaProgramaRequest = New licenciaActivadaProgramaRequest
        inValue.Body = New licenciaActivadaProgramaRequestBody
        inValue.Body.codigoLicencias = codigoLicencias
        inValue.Body.fechaInst = fechaInst
        inValue.Body.Nombre = Nombre
        inValue.Body.email = email
        inValue.Body.empresa = empresa
        inValue.Body.telefono = telefono
        inValue.Body.cod = cod
        inValue.Body.codEncriptado = codEncriptado
        Dim retVal As licenciaActivadaProgramaResponse = CType(Me,ws_gestionContrasenasSoap).licenciaActivadaPrograma(inValue)
        Return retVal.Body.licenciaActivadaProgramaResult
    End Function
    
    ''' <summary>
    ''' The name differs from the interface member, but the Implements clause binds the two; the
    ''' overload below reaches it only through the interface cast.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function WS_ws_gestionContrasenasSoap_comprobarAutorizado(ByVal request As comprobarAutorizadoRequest) As comprobarAutorizadoResponse Implements ws_gestionContrasenasSoap.comprobarAutorizado
        Return MyBase.Channel.comprobarAutorizado(request)
    End Function
    
    ''' <summary>
    ''' Sends one licence code and returns the service's string reply without checking it.
    ''' </summary>
    Public Function comprobarAutorizado(ByVal mcodigoLicencia As String) As String
        Dim inValue As comprobarAutorizadoRequest = New comprobarAutorizadoRequest
        inValue.Body = New comprobarAutorizadoRequestBody
        inValue.Body.mcodigoLicencia = mcodigoLicencia
        Dim retVal As comprobarAutorizadoResponse = CType(Me,ws_gestionContrasenasSoap).comprobarAutorizado(inValue)
        Return retVal.Body.comprobarAutorizadoResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function enviarEmailLicencia(ByVal request As enviarEmailLicenciaRequest) As enviarEmailLicenciaResponse Implements ws_gestionContrasenasSoap.enviarEmailLicencia
        Return MyBase.Channel.enviarEmailLicencia(request)
    End Function
    
    ''' <summary>
    ''' Sends the message text, the recipient address and a second notification address in one
    ''' request; the Boolean result is the service's own answer.
    ''' </summary>
    Public Function enviarEmailLicencia(ByVal Mensaje As String, ByVal EMailDestino As String, ByVal EMailTecnicoDeAviso As String) As Boolean
        Dim inValue As enviarEmailLicenciaRequest = New enviarEmailLicenciaRequest
        inValue.Body = New enviarEmailLicenciaRequestBody
        inValue.Body.Mensaje = Mensaje
        inValue.Body.EMailDestino = EMailDestino
        inValue.Body.EMailTecnicoDeAviso = EMailTecnicoDeAviso
        Dim retVal As enviarEmailLicenciaResponse = CType(Me,ws_gestionContrasenasSoap).enviarEmailLicencia(inValue)
        Return retVal.Body.enviarEmailLicenciaResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function WS_ws_gestionContrasenasSoap_asignarLicenciaAMonopuestosBellanor(ByVal request As asignarLicenciaAMonopuestosBellanorRequest) As asignarLicenciaAMonopuestosBellanorResponse Implements ws_gestionContrasenasSoap.asignarLicenciaAMonopuestosBellanor
        Return MyBase.Channel.asignarLicenciaAMonopuestosBellanor(request)
    End Function
    
    ''' <summary>
    ''' Takes the licence string and returns the service's Boolean for the single-user licence
    ''' assignment.
    ''' </summary>
    Public Function asignarLicenciaAMonopuestosBellanor(ByVal Licencia As String) As Boolean
        Dim inValue As asignarLicenciaAMonopuestosBellanorRequest = New asignarLicenciaAMonopuestosBellanorRequest
        inValue.Body = New asignarLicenciaAMonopuestosBellanorRequestBody
        inValue.Body.Licencia = Licencia
        Dim retVal As asignarLicenciaAMonopuestosBellanorResponse = CType(Me,ws_gestionContrasenasSoap).asignarLicenciaAMonopuestosBellanor(inValue)
        Return retVal.Body.asignarLicenciaAMonopuestosBellanorResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function WS_ws_gestionContrasenasSoap_LicenciaMultipuesto(ByVal request As LicenciaMultipuestoRequest) As LicenciaMultipuestoResponse Implements ws_gestionContrasenasSoap.LicenciaMultipuesto
        Return MyBase.Channel.LicenciaMultipuesto(request)
    End Function
    
    ''' <summary>
    ''' Same shape as the single-user call: one licence string in, one Boolean out, for the
    ''' multi-user licence operation.
    ''' </summary>
    Public Function LicenciaMultipuesto(ByVal Licencia As String) As Boolean
        Dim inValue As LicenciaMultipuestoRequest = New LicenciaMultipuestoRequest
        inValue.Body = New LicenciaMultipuestoRequestBody
        inValue.Body.Licencia = Licencia
        Dim retVal As LicenciaMultipuestoResponse = CType(Me,ws_gestionContrasenasSoap).LicenciaMultipuesto(inValue)
        Return retVal.Body.LicenciaMultipuestoResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function WS_ws_gestionContrasenasSoap_LicenciaLibre(ByVal request As LicenciaLibreRequest) As LicenciaLibreResponse Implements ws_gestionContrasenasSoap.LicenciaLibre
        Return MyBase.Channel.LicenciaLibre(request)
    End Function
    
    ''' <summary>
    ''' Same single-licence pattern, calling the free-licence operation.
    ''' </summary>
    Public Function LicenciaLibre(ByVal Licencia As String) As Boolean
        Dim inValue As LicenciaLibreRequest = New LicenciaLibreRequest
        inValue.Body = New LicenciaLibreRequestBody
        inValue.Body.Licencia = Licencia
        Dim retVal As LicenciaLibreResponse = CType(Me,ws_gestionContrasenasSoap).LicenciaLibre(inValue)
        Return retVal.Body.LicenciaLibreResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function actualizarSioNo(ByVal request As actualizarSioNoRequest) As actualizarSioNoResponse Implements ws_gestionContrasenasSoap.actualizarSioNo
        Return MyBase.Channel.actualizarSioNo(request)
    End Function
    
    ''' <summary>
    ''' Sends the installed version together with the licence, so the service can answer per
    ''' licence whether an update is needed.
    ''' </summary>
    Public Function actualizarSioNo(ByVal miVersion As String, ByVal miLicencia As String) As Boolean
        Dim inValue As actualizarSioNoRequest = New actualizarSioNoRequest
        inValue.Body = New actualizarSioNoRequestBody
        inValue.Body.miVersion = miVersion
        inValue.Body.miLicencia = miLicencia
        Dim retVal As actualizarSioNoResponse = CType(Me,ws_gestionContrasenasSoap).actualizarSioNo(inValue)
        Return retVal.Body.actualizarSioNoResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function WS_ws_gestionContrasenasSoap_VersionAInstalar(ByVal request As VersionAInstalarRequest) As VersionAInstalarResponse Implements ws_gestionContrasenasSoap.VersionAInstalar
        Return MyBase.Channel.VersionAInstalar(request)
    End Function
    
    ''' <summary>
    ''' Sends only the installed version and returns the version string the service says to
    ''' install.
    ''' </summary>
    Public Function VersionAInstalar(ByVal miVersion As String) As String
        Dim inValue As VersionAInstalarRequest = New VersionAInstalarRequest
        inValue.Body = New VersionAInstalarRequestBody
        inValue.Body.miVersion = miVersion
        Dim retVal As VersionAInstalarResponse = CType(Me,ws_gestionContrasenasSoap).VersionAInstalar(inValue)
        Return retVal.Body.VersionAInstalarResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function VersionActual(ByVal request As VersionActualRequest) As VersionActualResponse Implements ws_gestionContrasenasSoap.VersionActual
        Return MyBase.Channel.VersionActual(request)
    End Function
    
    ''' <summary>
    ''' Takes no arguments, yet still sends an empty body object, because the message wrapper
    ''' carries one for every operation.
    ''' </summary>
    Public Function VersionActual() As String
        Dim inValue As VersionActualRequest = New VersionActualRequest
        inValue.Body = New VersionActualRequestBody
        ' The call goes through the interface cast, like every overload here, so it reaches
        ' the message-level member and not this parameterless overload.
        Dim retVal As VersionActualResponse = CType(Me,ws_gestionContrasenasSoap).VersionActual(inValue)
        Return retVal.Body.VersionActualResult
    End Function
End Class
