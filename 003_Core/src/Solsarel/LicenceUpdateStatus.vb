' Outcome of saving licence settings. It uses the same OK/Errors/NotAllowed triple as
' DeleteIPStatus but is a separate contract type, so values must be mapped rather than shared.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceUpdateStatus")>
Public Enum LicenceUpdateStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2

    <EnumMemberAttribute()>
    NotAllowed = 3
End Enum
End Namespace
