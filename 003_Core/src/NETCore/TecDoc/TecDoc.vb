' Wraps a TecDoc web-service proxy so the rest of the application can query vehicle models,
' simplified vehicle selections and linked child nodes with one call each. Each query method fills
' a proxy request from the shared SettingForTecDoc values (provider, language, country or country
' group) plus its own arguments, then sends it through the one proxy client created in the
' constructor. Exceptions are not passed on: they are logged or shown, and the method returns
' Nothing. When ShowProgress is set, progress is raised before the request and the matching
' argument-less call runs in Finally, so each start is paired with an end.
Imports Core.TecDocProxy
Imports Core.Setting.SettingForTecDoc
Imports Core.NETCore.EventsPrivate

Namespace NETCore.TecDoc
''' ---------------------------------------------------------------------------------------
''' <summary>
''' Třída pro načítání dat z TecDocu
''' </summary>
''' ---------------------------------------------------------------------------------------
Public Class TecDoc

    ''' <summary>
    ''' Proxy client shared by every query method of this instance; it is created once in the
    ''' constructor and reused for each request.
    ''' </summary>
    Dim t As TecdocToCatService
    Public Sub New()
        ' UI.AddDynamicAdress runs only when ActiveTecDocAccessViaEshop is set, and always before
        ' the proxy client below is created.
        If Setting.SettingForTecDoc.ActiveTecDocAccessViaEshop Then UI.AddDynamicAdress()
        t = New Core.TecDocProxy.TecdocToCatService
    End Sub

    ''' ---------------------------------------------------------------------------------------
    ''' <summary>
    ''' Vrátí modely vozidel podle IDManufacturer a IDTyp
    ''' </summary>
    ''' ---------------------------------------------------------------------------------------
    Public Function getVehicleModels2(ByVal IDManufacturer As Integer, ByVal IDTyp As Integer, ByVal ShowProgress As Boolean) As VehicleModels2Response

        ' Raises progress as a single step (1 of 1) with a localized text; the argument-less
        ' RaiseProgress() in Finally is its counterpart.
        If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2968#>"))
        Try
            Dim VehicleModels As New Core.TecDocProxy.VehicleModels2Request
            getVehicleModels2 = New Core.TecDocProxy.VehicleModels2Response
            ' Provider, country group and language come from the global settings, so changing them
            ' affects every later request; only manufacturer and car type come from the caller.
            VehicleModels.provider = Setting.SettingForTecDoc.Provider
            VehicleModels.manuId = IDManufacturer
            VehicleModels.countriesCarSelection = Setting.SettingForTecDoc.CountryGroup
            VehicleModels.lang = Setting.SettingForTecDoc.Lang
            VehicleModels.carType = IDTyp
            ' Both flags are always sent as False; callers have no way to change them.
            VehicleModels.evalFavor = False
            VehicleModels.countryGroupFlag = False


            getVehicleModels2 = t.getVehicleModels2(VehicleModels)
        Catch ex As Exception
            ' The Events interface gets the error in the private event log instead of a message box.
            ' In both cases the caller receives Nothing and has to check for it.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Return Nothing still runs the Finally block, so the progress started above is ended
            ' on failure as well.
            Return Nothing
        Finally
            If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
        End Try
    End Function

    ''' <summary>
    ''' Same settings and error handling as getVehicleModels2, but the argument order differs: car
    ''' type comes first, then manufacturer, then model.
    ''' </summary>
    Public Function getVehicleSimplifiedSelection4(ByVal IDTyp As Integer, ByVal IDManufacturer As Integer, ByVal IDModel As Integer, ByVal ShowProgress As Boolean) As VehicleSimplifiedSelection4Response
        If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2968#>"))
        Try
            Dim VehicleModels As New Core.TecDocProxy.VehicleSimplifiedSelectionRequest


            getVehicleSimplifiedSelection4 = New Core.TecDocProxy.VehicleSimplifiedSelection4Response
            VehicleModels.provider = Setting.SettingForTecDoc.Provider
            VehicleModels.lang = Setting.SettingForTecDoc.Lang
            VehicleModels.countriesCarSelection = Setting.SettingForTecDoc.CountryGroup
            VehicleModels.countryGroupFlag = False
            VehicleModels.carType = IDTyp
            VehicleModels.manuId = IDManufacturer
            VehicleModels.modId = IDModel
            VehicleModels.linked = False
            ' The first request uses favouredList = 1; the check below may repeat it with 0.
            VehicleModels.favouredList = 1
            getVehicleSimplifiedSelection4 = t.getVehicleSimplifiedSelection4(VehicleModels)


            ' If the favouredList 1 request yields an empty array, the same request is resent with
            ' favouredList = 0 and its result is returned, even if that is empty too; for example,
            ' a model with no entries under 1 costs two service calls. If data or array is
            ' Nothing, this access throws and the catch returns Nothing.
            If getVehicleSimplifiedSelection4.data.array.Length = 0 Then
                VehicleModels.favouredList = 0
                getVehicleSimplifiedSelection4 = t.getVehicleSimplifiedSelection4(VehicleModels)
            End If
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return Nothing
        Finally
            If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
        End Try
    End Function

    ''' <summary>
    ''' Overload without a parent node: parentNodeId is left at the request's default. Unlike the
    ''' vehicle queries, it sends the single Country setting rather than CountryGroup.
    ''' </summary>
    Public Function getLinkedChildNodesAllLinkingTarget(ByVal TargetType As String, ByVal IDMotorizace As Integer, ByVal ShowProgress As Boolean) As Core.TecDocProxy.ChildNodesAllLinkingTarget2Response
        If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2968#>"))
        Try

            Dim linked As New Core.TecDocProxy.LinkedChildNodesAllLinkingTargetRequest
            getLinkedChildNodesAllLinkingTarget = New Core.TecDocProxy.ChildNodesAllLinkingTarget2Response
            linked.provider = Setting.SettingForTecDoc.Provider
            linked.linkingTargetId = IDMotorizace
            linked.lang = Setting.SettingForTecDoc.Lang
            linked.country = Setting.SettingForTecDoc.Country
            linked.linkingTargetType = TargetType
            linked.childNodes = False
            getLinkedChildNodesAllLinkingTarget = t.getLinkedChildNodesAllLinkingTarget(linked)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return Nothing
        Finally
            If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
        End Try
    End Function

    ''' <summary>
    ''' Identical to the overload above except that parentNodeId is also filled from ParentNodeID.
    ''' </summary>
    Public Function getLinkedChildNodesAllLinkingTarget(ByVal TargetType As String, ByVal IDMotorizace As Integer, ByVal ParentNodeID As Integer, ByVal ShowProgress As Boolean) As Core.TecDocProxy.ChildNodesAllLinkingTarget2Response
        If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress(1, 1, Translator.LocalizedStringByKey("<LS:2968#>"))
        Try
            Dim linked As New Core.TecDocProxy.LinkedChildNodesAllLinkingTargetRequest
            getLinkedChildNodesAllLinkingTarget = New Core.TecDocProxy.ChildNodesAllLinkingTarget2Response

            linked.provider = Setting.SettingForTecDoc.Provider
            linked.country = Setting.SettingForTecDoc.Country
            linked.lang = Setting.SettingForTecDoc.Lang
            linked.linkingTargetType = TargetType
            linked.childNodes = False

            linked.linkingTargetId = IDMotorizace
            linked.parentNodeId = ParentNodeID

            getLinkedChildNodesAllLinkingTarget = t.getLinkedChildNodesAllLinkingTarget(linked)


        Catch ex As Exception
            ' GetCurrentMethod.ToString includes the parameter types, so the error text tells the
            ' two overloads apart.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return Nothing
        Finally
            If ShowProgress Then Core.NETCore.UserInterface.MainForm.GetNew.RaiseProgress()
        End Try
    End Function


End Class
End Namespace
