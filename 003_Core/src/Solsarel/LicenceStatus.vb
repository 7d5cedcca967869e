' Target state passed as Akce to ISolsarel.ChangeLicenceStatus. Deaktivate is 0, so an
' uninitialised LicenceStatus means deactivate, not activate.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="LicenceStatus")>
Public Enum LicenceStatus

    <EnumMemberAttribute()>
    Aktivate = 1

    <EnumMemberAttribute()>
    Deaktivate = 0

    <EnumMemberAttribute()>
    Zneplatnit = 2
End Enum
End Namespace
