' Result of deleting customer access IP entries. NotAllowed (3) is kept apart from Errors (2), and
' members are serialized by name.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="DeleteIPStatus")>
Public Enum DeleteIPStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2

    <EnumMemberAttribute()>
    NotAllowed = 3
End Enum
End Namespace
