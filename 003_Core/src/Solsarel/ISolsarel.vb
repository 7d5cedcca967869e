' WCF service contract for licence management and customer access checks. ConfigurationName ties
' it to the endpoint configuration entry named Solsarel.ISolsarel. Each operation's Action and
' ReplyAction must equal the service's, or calls fail to dispatch. Every operation except
' VerifyCustomerLicenceFromAccessCode takes the shop owner licence string as its first argument.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ServiceModel

Namespace Solsarel
<GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>
<ServiceContractAttribute(ConfigurationName:="Solsarel.ISolsarel")>
Public Interface ISolsarel

    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/GetLicenceInfo", ReplyAction:="http://tempuri.org/ISolsarel/GetLicenceInfoResponse")>
    Function GetLicenceInfo(ByVal ShopOwnerLicence As String) As LicenceInfoResponse

    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/GetLicencesList", ReplyAction:="http://tempuri.org/ISolsarel/GetLicencesListResponse")>
    Function GetLicencesList(ByVal ShopOwnerLicence As String, ByVal ShowOnlyFreeLicence As Boolean) As LicenceListResponse

    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/GetLicenceSetting", ReplyAction:="http://tempuri.org/ISolsarel/GetLicenceSettingResponse")>
    Function GetLicenceSetting(ByVal ShopOwnerLicence As String, ByVal LicenceID As Integer) As GetLicenceSettingResponse

    ''' <summary>
    ''' Sends a whole Licence object; GetLicenceSetting with the same LicenceID is the shown way to
    ''' read the current values before changing them.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/UpdateLicenceSetting", ReplyAction:="http://tempuri.org/ISolsarel/UpdateLicenceSettingResponse")>
    Function UpdateLicenceSetting(ByVal ShopOwnerLicence As String, ByVal LicenceData As Licence) As LicenceUpdateResponse

    ''' <summary>
    ''' Sends one LicenceStatus together with an array of licence IDs in a single call; note that
    ''' Deaktivate is 0.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/ChangeLicenceStatus", ReplyAction:="http://tempuri.org/ISolsarel/ChangeLicenceStatusResponse")>
    Function ChangeLicenceStatus(ByVal ShopOwnerLicence As String, ByVal LicencesID() As Integer, ByVal Akce As LicenceStatus) As LicenceAktivateDeaktivateResponse

    ''' <summary>
    ''' Verifies by customer ID plus caller IP, while the next operation takes an access code
    ''' instead.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/VerifyCustomerLicence", ReplyAction:="http://tempuri.org/ISolsarel/VerifyCustomerLicenceResponse")>
    Function VerifyCustomerLicence(ByVal ShopOwnerLicence As String, ByVal ShopCustomerID As Integer, ByVal ShopCustomerIP As String) As LicenceVerifyResponse

    ''' <summary>
    ''' The only operation without a ShopOwnerLicence argument; it returns the same
    ''' LicenceVerifyResponse as VerifyCustomerLicence.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/VerifyCustomerLicenceFromAccessCode", ReplyAction:="http://tempuri.org/ISolsarel/VerifyCustomerLicenceFromAccessCodeResponse")>
    Function VerifyCustomerLicenceFromAccessCode(ByVal AccessCode As String, ByVal ShopCustomerIP As String) As LicenceVerifyResponse

    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/GetCustomerAccessIPList", ReplyAction:="http://tempuri.org/ISolsarel/GetCustomerAccessIPListResponse")>
    Function GetCustomerAccessIPList(ByVal ShopOwnerLicence As String, ByVal LicenceID As Integer) As IPListResponse

    ''' <summary>
    ''' Removes several entries per call through the IDs array and, unlike GetCustomerAccessIPList,
    ''' takes no LicenceID.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/DeleteCustomerAccessIP", ReplyAction:="http://tempuri.org/ISolsarel/DeleteCustomerAccessIPResponse")>
    Function DeleteCustomerAccessIP(ByVal ShopOwnerLicence As String, ByVal IDs() As Integer) As DeleteIPResponse

    ''' <summary>
    ''' Gets an access code for a customer ID and IP; the login variant below returns the same
    ''' response type.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/GetAccessCodeForServiceDataWeb", ReplyAction:="http://tempuri.org/ISolsarel/GetAccessCodeForServiceDataWebResponse")>
    Function GetAccessCodeForServiceDataWeb(ByVal ShopOwnerLicence As String, ByVal ShopCustomerID As Integer, ByVal ShopCustomerIP As String) As AccessCodeForServiceDataWebResponse

    ''' <summary>
    ''' Same response as the ID-based variant, but identifies the customer by login and password
    ''' instead of ShopCustomerID.
    ''' </summary>
    <OperationContractAttribute(Action:="http://tempuri.org/ISolsarel/GetAccessCodeForServiceDataWebFromLogin", ReplyAction:="http://tempuri.org/ISolsarel/GetAccessCodeForServiceDataWebFromLoginResponse")>
    Function GetAccessCodeForServiceDataWebFromLogin(ByVal ShopOwnerLicence As String, ByVal UserLogin As String, ByVal UserPassword As String, ByVal ShopCustomerIP As String) As AccessCodeForServiceDataWebResponse
End Interface
End Namespace
