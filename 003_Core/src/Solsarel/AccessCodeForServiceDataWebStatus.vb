' Outcome codes for a service-data-web access-code request. Each member carries EnumMember with no
' Value, so it travels by name: renaming a member breaks deserialization even if its number stays
' the same.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="AccessCodeForServiceDataWebStatus")>
Public Enum AccessCodeForServiceDataWebStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2

    <EnumMemberAttribute()>
    ShopOwnerLicenceInvalid = 3

    <EnumMemberAttribute()>
    UserLoginInvalid = 4
End Enum
End Namespace
