' Outcome of a licence information request. UnknownLicence (3) marks an unrecognised licence key,
' kept apart from a general Errors (2).
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceInfoStatus")>
Public Enum LicenceInfoStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2

    <EnumMemberAttribute()>
    UnknownLicence = 3
End Enum
End Namespace
