' Result of verifying a customer licence, with only OK (1) or Errors (2), so this value carries no
' reason for a refusal.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceVerifyStatus")>
Public Enum LicenceVerifyStatus

    <EnumMemberAttribute()>
    OK = 1

    <EnumMemberAttribute()>
    Errors = 2
End Enum
End Namespace
