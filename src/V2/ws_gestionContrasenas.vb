' Defines a SOAP service contract and the WCF client proxy that calls it, so the program can
' invoke remote operations as ordinary method calls. The interface holds the wire details for each
' operation. The client class implements that same interface by handing every call to the channel
' that ClientBase builds from the contract. Data flows from the caller to a client method, then to
' the channel and the SOAP request, and the reply is deserialized back into the declared return
' type. The caller constructs each client and is responsible for closing or aborting it, since
' nothing here releases the channel.
Namespace V2
''' <summary>
''' ConfigurationName must match the contract attribute of an endpoint in the application config.
''' The parameterless constructor and the name-taking constructors look up their endpoint by this
''' contract name, so renaming either side breaks client creation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WS.ws_gestionContrasenasSoap")>  _
Public Interface ws_gestionContrasenasSoap
    
    ''' <summary>
    ''' Action is the SOAP action header the server dispatches on, so it must stay exactly as the
    ''' service publishes it. ReplyAction "*" accepts a reply carrying any action.
    ''' XmlSerializerFormat makes parameters and results use XmlSerializer instead of
    ''' DataContractSerializer, and SupportFaults makes fault details use that same serializer.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/nuevoUsuarioPasarelaPago", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function nuevoUsuarioPasarelaPago(ByVal Nombre As String, ByVal email As String, ByVal mimporte As Double) As String
    
    ''' <summary>
    ''' The Date parameter is written as an XML dateTime, and its Kind decides the offset: a Local
    ''' value gets its offset, Utc gets Z, and Unspecified gets none. The same instant can therefore
    ''' reach the server differently depending on how the caller built it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/licenciaActivadaPrograma", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function licenciaActivadaPrograma(ByVal codigoLicencias As String, ByVal fechaInst As Date, ByVal Nombre As String, ByVal email As String, ByVal empresa As String, ByVal telefono As String, ByVal cod As String, ByVal codEncriptado As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/comprobarAutorizado", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function comprobarAutorizado(ByVal mcodigoLicencia As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtenerIdEmpresa", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function obtenerIdEmpresa(ByVal mcodigoLicencia As String) As Integer
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/enviarEmailLicencia", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function enviarEmailLicencia(ByVal Mensaje As String, ByVal EMailDestino As String, ByVal EMailTecnicoDeAviso As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/asignarLicenciaAMonopuestosBellanor", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function asignarLicenciaAMonopuestosBellanor(ByVal Licencia As String, ByVal EmpresaMD5 As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LicenciaMultipuesto", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function LicenciaMultipuesto(ByVal Licencia As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/LicenciaLibre", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function LicenciaLibre(ByVal Licencia As String) As Boolean
    
    ''' <summary>
    ''' The DataSet in the reply is rebuilt on the client from the returned XML, schema and rows
    ''' together, so callers see whatever tables the service sent.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DevolverImagenesBanner", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function DevolverImagenesBanner(ByVal Licencia As String) As System.Data.DataSet
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SoyPremium", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function SoyPremium(ByVal mcodigoLicencia As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CadenaConexionNube", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function CadenaConexionNube() As String
    
    ''' <summary>
    ''' Declared as a Sub but not marked IsOneWay, so the call is still request-reply. It blocks
    ''' until the server answers, and any fault is thrown to the caller.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AsignarTecnicoALicencia", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Sub AsignarTecnicoALicencia(ByVal mcodigoLicencia As String, ByVal mIdTecnico As Integer, ByVal mLogin As String, ByVal mPassword As String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/actualizarSioNo", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function actualizarSioNo(ByVal miVersion As String, ByVal miLicencia As String) As Boolean
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VersionAInstalar", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function VersionAInstalar(ByVal miVersion As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/VersionActual", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function VersionActual() As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetIPAddress", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function GetIPAddress() As String
End Interface

''' <summary>
''' DebuggerStepThrough makes the debugger step over these forwarding members. Each method only
''' relays its arguments to the channel, in the same order. Communication, timeout and fault
''' exceptions from the channel reach the caller unchanged.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class ws_gestionContrasenasSoapClient
    Inherits System.ServiceModel.ClientBase(Of winCRM_Actualizador.WS.V2.ws_gestionContrasenasSoap)
    Implements winCRM_Actualizador.WS.V2.ws_gestionContrasenasSoap
    
    ''' <summary>
    ''' Takes the one endpoint in config whose contract matches the ConfigurationName. ClientBase
    ''' throws during construction when no endpoint matches or when more than one does.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Selects the endpoint by its name attribute, taking its binding, address and behaviours from
    ''' config.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Keeps the named endpoint's binding and behaviours but replaces its address with the given
    ''' URI string.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Bypasses config entirely, because the caller supplies both binding and address, so no
    ''' endpoint entry is needed.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' The channel is created on first access, and the client opens implicitly on the first call.
    ''' If a call leaves the client Faulted, later calls on the same instance fail, so it has to be
    ''' aborted and replaced.
    ''' </summary>
    Public Function nuevoUsuarioPasarelaPago(ByVal Nombre As String, ByVal email As String, ByVal mimporte As Double) As String Implements ws_gestionContrasenasSoap.nuevoUsuarioPasarelaPago
        Return MyBase.Channel.nuevoUsuarioPasarelaPago(Nombre, email, mimporte)
    End Function
    
    ''' <summary>
    ''' All eight arguments pass by position, and six are strings. Swapping two of them still
    ''' compiles but sends the wrong values.
    ''' </summary>
    Public Function licenciaActivadaPrograma(ByVal codigoLicencias As String, ByVal fechaInst As Date, ByVal Nombre As String, ByVal email As String, ByVal empresa As String, ByVal telefono As String, ByVal cod As String, ByVal codEncriptado As String) As Boolean Implements ws_gestionContrasenasSoap.licenciaActivadaPrograma
        Return MyBase.Channel.licenciaActivadaPrograma(codigoLicencias, fechaInst, Nombre, email, empresa, telefono, cod, codEncriptado)
    End Function
    
    Public Function comprobarAutorizado(ByVal mcodigoLicencia As String) As String Implements ws_gestionContrasenasSoap.comprobarAutorizado
        Return MyBase.Channel.comprobarAutorizado(mcodigoLicencia)
    End Function
    
    Public Function obtenerIdEmpresa(ByVal mcodigoLicencia As String) As Integer Implements ws_gestionContrasenasSoap.obtenerIdEmpresa
        Return MyBase.Channel.obtenerIdEmpresa(mcodigoLicencia)
    End Function
    
    Public Function enviarEmailLicencia(ByVal Mensaje As String, ByVal EMailDestino As String, ByVal EMailTecnicoDeAviso As String) As Boolean Implements ws_gestionContrasenasSoap.enviarEmailLicencia
        Return MyBase.Channel.enviarEmailLicencia(Mensaje, EMailDestino, EMailTecnicoDeAviso)
    End Function
    
    Public Function asignarLicenciaAMonopuestosBellanor(ByVal Licencia As String, ByVal EmpresaMD5 As String) As Boolean Implements ws_gestionContrasenasSoap.asignarLicenciaAMonopuestosBellanor
        Return MyBase.Channel.asignarLicenciaAMonopuestosBellanor(Licencia, EmpresaMD5)
    End Function
    
    Public Function LicenciaMultipuesto(ByVal Licencia As String) As Boolean Implements ws_gestionContrasenasSoap.LicenciaMultipuesto
        Return MyBase.Channel.LicenciaMultipuesto(Licencia)
    End Function
    
    Public Function LicenciaLibre(ByVal Licencia As String) As Boolean Implements ws_gestionContrasenasSoap.LicenciaLibre
        Return MyBase.Channel.LicenciaLibre(Licencia)
    End Function
    
    ''' <summary>
    ''' The result can be large, since the whole DataSet is buffered before returning. A reply that
    ''' exceeds the binding's message size limit fails as a communication exception rather than
    ''' arriving truncated.
    ''' </summary>
    Public Function DevolverImagenesBanner(ByVal Licencia As String) As System.Data.DataSet Implements ws_gestionContrasenasSoap.DevolverImagenesBanner
        Return MyBase.Channel.DevolverImagenesBanner(Licencia)
    End Function
    
    Public Function SoyPremium(ByVal mcodigoLicencia As String) As Boolean Implements ws_gestionContrasenasSoap.SoyPremium
        Return MyBase.Channel.SoyPremium(mcodigoLicencia)
    End Function
    
    ''' <summary>
    ''' Although written without parentheses, this is still a full round trip to the service on
    ''' every call, not a cached value.
    ''' </summary>
    Public Function CadenaConexionNube() As String Implements ws_gestionContrasenasSoap.CadenaConexionNube
        Return MyBase.Channel.CadenaConexionNube
    End Function
    
    ''' <summary>
    ''' mLogin and mPassword travel in the SOAP body exactly as passed. Whether they are protected
    ''' on the wire depends only on the security the configured binding applies.
    ''' </summary>
    Public Sub AsignarTecnicoALicencia(ByVal mcodigoLicencia As String, ByVal mIdTecnico As Integer, ByVal mLogin As String, ByVal mPassword As String) Implements ws_gestionContrasenasSoap.AsignarTecnicoALicencia
        MyBase.Channel.AsignarTecnicoALicencia(mcodigoLicencia, mIdTecnico, mLogin, mPassword)
    End Sub
    
    ''' <summary>
    ''' The two string arguments are passed as given, so the version text must already be in
    ''' whatever form the service expects.
    ''' </summary>
    Public Function actualizarSioNo(ByVal miVersion As String, ByVal miLicencia As String) As Boolean Implements ws_gestionContrasenasSoap.actualizarSioNo
        Return MyBase.Channel.actualizarSioNo(miVersion, miLicencia)
    End Function
    
    Public Function VersionAInstalar(ByVal miVersion As String) As String Implements ws_gestionContrasenasSoap.VersionAInstalar
        Return MyBase.Channel.VersionAInstalar(miVersion)
    End Function
    
    ''' <summary>
    ''' Like the other parameterless operations, this sends an empty request body and returns the
    ''' reply string as received.
    ''' </summary>
    Public Function VersionActual() As String Implements ws_gestionContrasenasSoap.VersionActual
        Return MyBase.Channel.VersionActual
    End Function
    
    ''' <summary>
    ''' Performs its own round trip through the same channel. If the client is already Faulted from
    ''' an earlier call, this fails too.
    ''' </summary>
    Public Function GetIPAddress() As String Implements ws_gestionContrasenasSoap.GetIPAddress
        Return MyBase.Channel.GetIPAddress
    End Function
End Class
End Namespace
