' Licence and access check states exchanged as a data contract. Because EnumMember sets no Value,
' the serializer writes member names, so the names and the contract namespace must stay identical
' to those on the service side.
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace Solsarel
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<DataContractAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Ixleza._7.SolsarelLicencingWebService.Enums", [Name]:="AccessStatus")>
Public Enum AccessStatus
    <EnumMemberAttribute()>
    ShopOwnerLicenceOK = 1

    <EnumMemberAttribute()>
    ShopOwnerLicenceBlocked = 2

    <EnumMemberAttribute()>
    ShopOwnerLicenceInvalid = 3

    <EnumMemberAttribute()>
    ShopOwnerLicenceExpired = 4

    ''' <summary>
    ''' Values 1-4 concern the shop owner licence; from here, values 5-10 concern the customer's
    ''' access, and 5 is the only allowing outcome.
    ''' </summary>
    <EnumMemberAttribute()>
    CustomerAccessAllowed = 5

    <EnumMemberAttribute()>
    CustomerIPsLimitExceed = 6

    <EnumMemberAttribute()>
    CustomerIPNotAllowed = 7

    <EnumMemberAttribute()>
    CustomerLicenceDateExpired = 8

    <EnumMemberAttribute()>
    CustomerLicenceIsNotActive = 9

    <EnumMemberAttribute()>
    CustomerAccessCodeNotAllowed = 10
End Enum
End Namespace
