' Data contracts of the Solsarel licensing web service (the generated proxy part that is missing),
' written from ISolsarel's signatures: each response carries the status enum of the same name.
Imports System.Runtime.Serialization

Namespace Solsarel

    ''' <summary>
    ''' DataContractSerializer matches members by this namespace, so it must stay equal to the
    ''' service's contract namespace. The property initializers below apply only to objects built in
    ''' code, since that serializer does not run them when it reads a message.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService")>
    Public Class Licence
        <DataMember> Public Property ID As Integer
        <DataMember> Public Property ShopCustomerID As Integer
        <DataMember> Public Property Nazev As String = ""
        ''' <summary>
        ''' The three enum defaults here (EshopAccess, Neomezeno, Deaktivate) are what a Licence
        ''' built with New holds until they are set.
        ''' </summary>
        <DataMember> Public Property Typ As LicenceType = LicenceType.EshopAccess
        <DataMember> Public Property Omezeni As LicenceRestrictionType = LicenceRestrictionType.Neomezeno
        <DataMember> Public Property PocetIP As Integer
        ''' <summary>
        ''' Nullable, so a licence may come without a date and callers must handle Nothing.
        ''' </summary>
        <DataMember> Public Property PlatnostDo As Date?
        <DataMember> Public Property Stav As LicenceStatus = LicenceStatus.Deaktivate
    End Class

    ''' <summary>
    ''' Uses the same namespace as Licence; its objects are the items of IPListResponse.IPs.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService")>
    Public Class CustomerAccessIP
        <DataMember> Public Property ID As Integer
        <DataMember> Public Property IP As String = ""
        <DataMember> Public Property Vytvoreno As Date
    End Class

    ''' <summary>
    ''' Base of every response below. Message starts as an empty string, so reading it in code-built
    ''' responses needs no null check.
    ''' </summary>
    Public MustInherit Class SolsarelResponse
        <DataMember> Public Property Message As String = ""
    End Class

    Public Class LicenceInfoResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As LicenceInfoStatus
        <DataMember> Public Property Access As AccessStatus
    End Class

    Public Class LicenceListResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As LicenceListStatus
        ''' <summary>
        ''' Starts as an empty array, so a list with no licences is not Nothing.
        ''' </summary>
        <DataMember> Public Property Licences As Licence() = New Licence() {}
    End Class

    Public Class GetLicenceSettingResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As GetLicenceStatus
        ''' <summary>
        ''' Has no initializer, so it is Nothing until set.
        ''' </summary>
        <DataMember> Public Property Licence As Licence
    End Class

    Public Class LicenceUpdateResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As LicenceUpdateStatus
    End Class

    Public Class LicenceAktivateDeaktivateResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As LicenceAktivateDeactiveStatus
    End Class

    Public Class LicenceVerifyResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As LicenceVerifyStatus
        ''' <summary>
        ''' Carries Access as well as Status, like LicenceInfoResponse.
        ''' </summary>
        <DataMember> Public Property Access As AccessStatus
    End Class

    Public Class IPListResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As IPListStatus
        ''' <summary>
        ''' Starts empty, like Licences.
        ''' </summary>
        <DataMember> Public Property IPs As CustomerAccessIP() = New CustomerAccessIP() {}
    End Class

    Public Class DeleteIPResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As DeleteIPStatus
    End Class

    Public Class AccessCodeForServiceDataWebResponse
        Inherits SolsarelResponse
        <DataMember> Public Property Status As AccessCodeForServiceDataWebStatus
        ''' <summary>
        ''' Starts as an empty string; SolsarelClient never sets it.
        ''' </summary>
        <DataMember> Public Property AccessCode As String = ""
    End Class

End Namespace
