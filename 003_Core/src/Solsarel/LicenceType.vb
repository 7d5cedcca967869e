' Kind of licence, numbered 1 to 3: e-shop access, external verification by partner ID, or
' external verification by login. Members are serialized by name, so the spelling must stay as it
' is.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceType")>
Public Enum LicenceType

    <EnumMemberAttribute()>
    EshopAccess = 1

    <EnumMemberAttribute()>
    ExternalVerificationOverIDPartner = 2

    <EnumMemberAttribute()>
    ExternetVerificationOverLogin = 3
End Enum
End Namespace
