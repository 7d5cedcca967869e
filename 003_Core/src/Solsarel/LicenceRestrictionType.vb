' How a licence limits access: not at all, by a count of IPs, or by an IP list. Neomezeno is 0, so
' an unset value means no restriction.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceRestrictionType")>
Public Enum LicenceRestrictionType

    <EnumMemberAttribute()>
    Neomezeno = 0

    <EnumMemberAttribute()>
    IPAccessCount = 1

    <EnumMemberAttribute()>
    IPAdressList = 2
End Enum
End Namespace
