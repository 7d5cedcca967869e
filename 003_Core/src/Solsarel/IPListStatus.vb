' Result codes for reading an access IP list. NoRecords (4) reports an empty list separately from
' Errors (2), and members serialize by name, so their spelling must match.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="IPListStatus")>
Public Enum IPListStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2

    <EnumMemberAttribute()>
    NotAllowed = 3

    <EnumMemberAttribute()>
    NoRecords = 4
End Enum
End Namespace
