' Message and body types of the main client in ws_gestionContrasenas.vb. Each request or response
' is an unwrapped message contract whose one body member is the operation's element in
' http://tempuri.org/, so the SOAP 1.1 body matches the document/literal message of the ASMX service.
' The body types are data contracts whose members go out in the order of the operation's parameters;
' a Nothing string is left out of the message, as the service's optional elements allow.

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class nuevoUsuarioPasarelaPagoRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="nuevoUsuarioPasarelaPago", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As nuevoUsuarioPasarelaPagoRequestBody
End Class

''' <summary>
''' The class name never reaches the wire: the element name comes from the Name above, and each
''' member element below is written in this contract's namespace.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class nuevoUsuarioPasarelaPagoRequestBody
    ''' <summary>
    ''' The Order values fix the element sequence; without them the serializer would sort members
    ''' alphabetically by name, which would no longer follow the parameter order.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public Nombre As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public email As String
    ''' <summary>
    ''' IsRequired with the default EmitDefaultValue means the Double is always written, so an
    ''' amount of 0 still goes out as a mimporte element instead of being dropped.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
    Public mimporte As Double
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class nuevoUsuarioPasarelaPagoResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="nuevoUsuarioPasarelaPagoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As nuevoUsuarioPasarelaPagoResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class nuevoUsuarioPasarelaPagoResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public nuevoUsuarioPasarelaPagoResult As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class licenciaActivadaProgramaRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="licenciaActivadaPrograma", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As licenciaActivadaProgramaRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class licenciaActivadaProgramaRequestBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public codigoLicencias As String
    ''' <summary>
    ''' IsRequired keeps the date in the message even at Date.MinValue; it is written as
    ''' xs:dateTime, with no offset for an Unspecified date, an offset for a Local one and Z for
    ''' UTC.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
    Public fechaInst As Date
    ''' <summary>
    ''' Nombre, email, empresa and telefono take Order 2 to 5; the test of this operation compares
    ''' the printed element list of this message with the one V2 sends.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public Nombre As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public email As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public empresa As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public telefono As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public cod As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
    Public codEncriptado As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class licenciaActivadaProgramaResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="licenciaActivadaProgramaResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As licenciaActivadaProgramaResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class licenciaActivadaProgramaResponseBody
    ''' <summary>
    ''' With IsRequired, a reply that lacks this element fails to deserialize instead of being read
    ''' as False.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=0)>  _
    Public licenciaActivadaProgramaResult As Boolean
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class comprobarAutorizadoRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="comprobarAutorizado", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As comprobarAutorizadoRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class comprobarAutorizadoRequestBody
    ''' <summary>
    ''' With one string member, a Nothing licence code leaves the comprobarAutorizado element with
    ''' no children at all.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public mcodigoLicencia As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class comprobarAutorizadoResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="comprobarAutorizadoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As comprobarAutorizadoResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class comprobarAutorizadoResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public comprobarAutorizadoResult As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class enviarEmailLicenciaRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="enviarEmailLicencia", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As enviarEmailLicenciaRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class enviarEmailLicenciaRequestBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public Mensaje As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public EMailDestino As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public EMailTecnicoDeAviso As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class enviarEmailLicenciaResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="enviarEmailLicenciaResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As enviarEmailLicenciaResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class enviarEmailLicenciaResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=0)>  _
    Public enviarEmailLicenciaResult As Boolean
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class asignarLicenciaAMonopuestosBellanorRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="asignarLicenciaAMonopuestosBellanor", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As asignarLicenciaAMonopuestosBellanorRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class asignarLicenciaAMonopuestosBellanorRequestBody
    ''' <summary>
    ''' Only the licence is sent here; per the test, the V2 call of this operation also carries
    ''' EmpresaMD5, so the two messages differ.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public Licencia As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class asignarLicenciaAMonopuestosBellanorResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="asignarLicenciaAMonopuestosBellanorResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As asignarLicenciaAMonopuestosBellanorResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class asignarLicenciaAMonopuestosBellanorResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=0)>  _
    Public asignarLicenciaAMonopuestosBellanorResult As Boolean
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class LicenciaMultipuestoRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="LicenciaMultipuesto", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As LicenciaMultipuestoRequestBody
End Class

''' <summary>
''' This has the same single-Licencia shape as the request above; in the body, only the element name
''' set by the member Name tells the operations apart.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class LicenciaMultipuestoRequestBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public Licencia As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class LicenciaMultipuestoResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="LicenciaMultipuestoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As LicenciaMultipuestoResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class LicenciaMultipuestoResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=0)>  _
    Public LicenciaMultipuestoResult As Boolean
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class LicenciaLibreRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="LicenciaLibre", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As LicenciaLibreRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class LicenciaLibreRequestBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public Licencia As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class LicenciaLibreResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="LicenciaLibreResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As LicenciaLibreResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class LicenciaLibreResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=0)>  _
    Public LicenciaLibreResult As Boolean
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class actualizarSioNoRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="actualizarSioNo", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As actualizarSioNoRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class actualizarSioNoRequestBody
    ''' <summary>
    ''' miVersion comes before miLicencia; the version goes out as the caller's text, for example
    ''' 2.4.9, and any parsing is left to the service.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public miVersion As String
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public miLicencia As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class actualizarSioNoResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="actualizarSioNoResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As actualizarSioNoResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class actualizarSioNoResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=0)>  _
    Public actualizarSioNoResult As Boolean
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class VersionAInstalarRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="VersionAInstalar", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As VersionAInstalarRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class VersionAInstalarRequestBody
    ''' <summary>
    ''' The only argument is the installed version; unlike actualizarSioNo, the reply is a version
    ''' string, not a Boolean.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public miVersion As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class VersionAInstalarResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="VersionAInstalarResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As VersionAInstalarResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class VersionAInstalarResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public VersionAInstalarResult As String
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class VersionActualRequest
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="VersionActual", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As VersionActualRequestBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class VersionActualRequestBody
End Class

<System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class VersionActualResponse
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="VersionActualResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public Body As VersionActualResponseBody
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class VersionActualResponseBody
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public VersionActualResult As String
End Class
