' Outcome of activating or deactivating licences, with NotAllowed (3) separate from Errors (2).
' The contract Name is set explicitly, so the VB type could be renamed without changing its wire
' name, but member names cannot.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceAktivateDeactiveStatus")>
Public Enum LicenceAktivateDeactiveStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2

    <EnumMemberAttribute()>
    NotAllowed = 3
End Enum
End Namespace
