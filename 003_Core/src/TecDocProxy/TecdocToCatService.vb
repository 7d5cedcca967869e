' Client of the TecDoc catalogue web service (SOAP 1.1, document/literal, namespace http://server.cat.tecdoc.net),
' in the shape wsdl.exe gives an ASMX proxy: each web method sends its request with SoapHttpClientProtocol.Invoke
' to Url and reads the answer back into the types of TecDocTypes.vb. Only the synchronous methods 003 calls are
' here (NETCore/TecDoc/TecDoc.vb, NETCore/TecDoc/VehicleManufacturers.vb, frmGetTecDocBrand.vb).
Option Strict Off
Option Explicit On

Namespace TecDocProxy

    ''' <summary>
    ''' A new instance takes its address from the TecDoc setting "URL pro přístup k TecDocu"
    ''' (SettingForTecDoc.IxlezaCustomURL, Z_SYSTEM_GLOBAL_SETTING 60000108), so it needs an open
    ''' connection of Core. A caller may set Url afterwards. An empty setting leaves Url empty, and
    ''' every call then fails with an InvalidOperationException naming the setting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="TecdocToCatWLSoapBinding", [Namespace]:="http://server.cat.tecdoc.net")> _
    Partial Public Class TecdocToCatService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Const ServiceNamespace As String = "http://server.cat.tecdoc.net"

        Public Sub New()
            MyBase.New()
            Me.Url = Global.Core.Setting.SettingForTecDoc.IxlezaCustomURL
            ' The catalogue answers can be large (every manufacturer of a vehicle type).
            Me.Timeout = 120000
        End Sub

        ''' <summary>
        ''' Sends one call; a missing address is reported before any request is made.
        ''' </summary>
        Private Function SendRequest(ByVal methodName As String, ByVal request As Object) As Object
            If Me.Url Is Nothing OrElse Me.Url.Trim.Length = 0 Then
                Throw New System.InvalidOperationException("TecDoc: the service address is not set (Z_SYSTEM_GLOBAL_SETTING 60000108).")
            End If
            Dim results() As Object = Me.Invoke(methodName, New Object() {request})
            Return results(0)
        End Function

        ''' <summary>
        ''' The vehicle manufacturers of request.carType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://server.cat.tecdoc.net", ResponseNamespace:="http://server.cat.tecdoc.net", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getVehicleManufacturers3(<System.Xml.Serialization.XmlElementAttribute("in")> ByVal [in] As VehicleManufacturers3Request) As <System.Xml.Serialization.XmlElementAttribute("getVehicleManufacturers3Return")> VehicleManufacturers3Response
            Return CType(Me.SendRequest("getVehicleManufacturers3", [in]), VehicleManufacturers3Response)
        End Function

        ''' <summary>
        ''' The models of one manufacturer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://server.cat.tecdoc.net", ResponseNamespace:="http://server.cat.tecdoc.net", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getVehicleModels2(<System.Xml.Serialization.XmlElementAttribute("in")> ByVal [in] As VehicleModels2Request) As <System.Xml.Serialization.XmlElementAttribute("getVehicleModels2Return")> VehicleModels2Response
            Return CType(Me.SendRequest("getVehicleModels2", [in]), VehicleModels2Response)
        End Function

        ''' <summary>
        ''' The vehicles of one model.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://server.cat.tecdoc.net", ResponseNamespace:="http://server.cat.tecdoc.net", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getVehicleSimplifiedSelection4(<System.Xml.Serialization.XmlElementAttribute("in")> ByVal [in] As VehicleSimplifiedSelectionRequest) As <System.Xml.Serialization.XmlElementAttribute("getVehicleSimplifiedSelection4Return")> VehicleSimplifiedSelection4Response
            Return CType(Me.SendRequest("getVehicleSimplifiedSelection4", [in]), VehicleSimplifiedSelection4Response)
        End Function

        ''' <summary>
        ''' The assembly groups with articles for one linking target.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://server.cat.tecdoc.net", ResponseNamespace:="http://server.cat.tecdoc.net", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getLinkedChildNodesAllLinkingTarget(<System.Xml.Serialization.XmlElementAttribute("in")> ByVal [in] As LinkedChildNodesAllLinkingTargetRequest) As <System.Xml.Serialization.XmlElementAttribute("getLinkedChildNodesAllLinkingTargetReturn")> ChildNodesAllLinkingTarget2Response
            Return CType(Me.SendRequest("getLinkedChildNodesAllLinkingTarget", [in]), ChildNodesAllLinkingTarget2Response)
        End Function

        ''' <summary>
        ''' The brands of the provider's assortment.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://server.cat.tecdoc.net", ResponseNamespace:="http://server.cat.tecdoc.net", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getBrandsForAssortment(<System.Xml.Serialization.XmlElementAttribute("in")> ByVal [in] As BrandsForAssortmentRequest) As <System.Xml.Serialization.XmlElementAttribute("getBrandsForAssortmentReturn")> BrandsForAssortmentResponse
            Return CType(Me.SendRequest("getBrandsForAssortment", [in]), BrandsForAssortmentResponse)
        End Function

    End Class

End Namespace
