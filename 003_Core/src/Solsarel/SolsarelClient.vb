' Stand-in for the generated WCF client of the Solsarel licensing web service (outside service, not
' rebuilt). It never reaches a server and always refuses: every answer says the shop owner's licence
' is invalid / not allowed, so no licence or access is ever granted.
Namespace Solsarel

    ''' <summary>
    ''' Holds no fields, so calls share no state and may come in any order. Each method builds a new
    ''' response from constants and reads none of its arguments, so Nothing, empty or duplicate
    ''' inputs all give the same answer.
    ''' </summary>
    Public Class SolsarelClient
        Implements ISolsarel

        ''' <summary>
        ''' Public so a caller can compare a response's Message with it; every method of this class
        ''' puts exactly this text in Message.
        ''' </summary>
        Public Const RefusedMessage As String = "Licenční služba Solsarel není dostupná: licence nebyla ověřena."

        Public Function GetLicenceInfo(ShopOwnerLicence As String) As LicenceInfoResponse Implements ISolsarel.GetLicenceInfo
            ' Both fields signal refusal: Status is UnknownLicence and Access is
            ' ShopOwnerLicenceInvalid.
            Return New LicenceInfoResponse With {.Status = LicenceInfoStatus.UnknownLicence, .Access = AccessStatus.ShopOwnerLicenceInvalid, .Message = RefusedMessage}
        End Function

        Public Function GetLicencesList(ShopOwnerLicence As String, ShowOnlyFreeLicence As Boolean) As LicenceListResponse Implements ISolsarel.GetLicencesList
            ' Licences is left unset, so it keeps the empty array LicenceListResponse starts with,
            ' and a caller can loop over it without a null check.
            Return New LicenceListResponse With {.Status = LicenceListStatus.Errors, .Message = RefusedMessage}
        End Function

        Public Function GetLicenceSetting(ShopOwnerLicence As String, LicenceID As Integer) As GetLicenceSettingResponse Implements ISolsarel.GetLicenceSetting
            ' Licence is left Nothing here, so a caller must check Status before reading it.
            Return New GetLicenceSettingResponse With {.Status = GetLicenceStatus.NotAllowed, .Message = RefusedMessage}
        End Function

        Public Function UpdateLicenceSetting(ShopOwnerLicence As String, LicenceData As Licence) As LicenceUpdateResponse Implements ISolsarel.UpdateLicenceSetting
            ' LicenceData is neither read nor stored anywhere.
            Return New LicenceUpdateResponse With {.Status = LicenceUpdateStatus.NotAllowed, .Message = RefusedMessage}
        End Function

        Public Function ChangeLicenceStatus(ShopOwnerLicence As String, LicencesID() As Integer, Akce As LicenceStatus) As LicenceAktivateDeaktivateResponse Implements ISolsarel.ChangeLicenceStatus
            ' The LicencesID array is not walked, so its length has no effect.
            Return New LicenceAktivateDeaktivateResponse With {.Status = LicenceAktivateDeactiveStatus.NotAllowed, .Message = RefusedMessage}
        End Function

        Public Function VerifyCustomerLicence(ShopOwnerLicence As String, ShopCustomerID As Integer, ShopCustomerIP As String) As LicenceVerifyResponse Implements ISolsarel.VerifyCustomerLicence
            ' Status Errors comes together with Access ShopOwnerLicenceInvalid, the same Access
            ' value GetLicenceInfo returns.
            Return New LicenceVerifyResponse With {.Status = LicenceVerifyStatus.Errors, .Access = AccessStatus.ShopOwnerLicenceInvalid, .Message = RefusedMessage}
        End Function

        Public Function VerifyCustomerLicenceFromAccessCode(AccessCode As String, ShopCustomerIP As String) As LicenceVerifyResponse Implements ISolsarel.VerifyCustomerLicenceFromAccessCode
            ' Unlike the licence-based checks, Access here is CustomerAccessCodeNotAllowed.
            Return New LicenceVerifyResponse With {.Status = LicenceVerifyStatus.Errors, .Access = AccessStatus.CustomerAccessCodeNotAllowed, .Message = RefusedMessage}
        End Function

        Public Function GetCustomerAccessIPList(ShopOwnerLicence As String, LicenceID As Integer) As IPListResponse Implements ISolsarel.GetCustomerAccessIPList
            ' IPs keeps its empty-array default.
            Return New IPListResponse With {.Status = IPListStatus.NotAllowed, .Message = RefusedMessage}
        End Function

        Public Function DeleteCustomerAccessIP(ShopOwnerLicence As String, IDs() As Integer) As DeleteIPResponse Implements ISolsarel.DeleteCustomerAccessIP
            Return New DeleteIPResponse With {.Status = DeleteIPStatus.NotAllowed, .Message = RefusedMessage}
        End Function

        Public Function GetAccessCodeForServiceDataWeb(ShopOwnerLicence As String, ShopCustomerID As Integer, ShopCustomerIP As String) As AccessCodeForServiceDataWebResponse Implements ISolsarel.GetAccessCodeForServiceDataWeb
            ' AccessCode keeps its empty-string default, so no usable code is ever returned.
            Return New AccessCodeForServiceDataWebResponse With {.Status = AccessCodeForServiceDataWebStatus.ShopOwnerLicenceInvalid, .Message = RefusedMessage}
        End Function

        Public Function GetAccessCodeForServiceDataWebFromLogin(ShopOwnerLicence As String, UserLogin As String, UserPassword As String, ShopCustomerIP As String) As AccessCodeForServiceDataWebResponse Implements ISolsarel.GetAccessCodeForServiceDataWebFromLogin
            ' Gives the same refusal as GetAccessCodeForServiceDataWeb; UserLogin and UserPassword
            ' are not read or kept.
            Return New AccessCodeForServiceDataWebResponse With {.Status = AccessCodeForServiceDataWebStatus.ShopOwnerLicenceInvalid, .Message = RefusedMessage}
        End Function
    End Class

End Namespace
