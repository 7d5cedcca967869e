' Creates goods receipt headers and their line items, and links receipts with sales documents, all
' by sending SQL batches through Core.NETCore.Database.Connection. Create and CreateItem each take
' an ID from Core.NETCore.Database.NewID and then fill that row with an UPDATE. A caller runs
' Create first and passes the returned receipt ID to CreateItem, then links the receipt to a
' document with DokladDoPrijemky or PrijemkaDoDokladu. Failures are reported to the event list or
' a message box. The two functions then return -1, while the two subs rethrow.
Namespace Sklad
Public Class Prijem

    Private ADO As ADODB.Connection = Nothing
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        '------------------------------------------------------------------------------
        ' Set database connection
        '------------------------------------------------------------------------------
        ADO = AdoCn
    End Sub
    ''' <summary>
    ''' Each read builds a new Prijem on the current session's ADO connection, so two reads never
    ''' return the same object.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance() As Prijem
        '------------------------------------------------------------------------------
        ' Create default instance
        '------------------------------------------------------------------------------
        Get
            Return New Prijem(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property
    ''' <summary>
    ''' Parameterised read-only property: each call wraps the given connection in a new Prijem.
    ''' </summary>
    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Prijem
        '------------------------------------------------------------------------------
        ' Create custom instance of object
        '------------------------------------------------------------------------------
        Get
            Return New Prijem(AdoCn)
        End Get
    End Property

    ''' <summary>
    ''' Returns the new receipt ID, or -1 after reporting the error, so callers must check for -1
    ''' before creating items. ID_Doklad and ID_DruhVydeje stay -1 until a linking method sets
    ''' ID_Doklad. Stredisko and user come from the current session.
    ''' </summary>
    Shared Function Create(ByVal IDDodavatel As Integer, ByVal IDDruhPrijmu As Enums.DruhPrijmu, _
                           ByVal IDSklad As Integer, ByVal Prevod As Boolean) As Integer

        Try
            ' Unique ID
            Dim iID As Integer = Core.NETCore.Database.NewID("DOKLADY_Prijemky")

            ' The statement only fills columns of the row whose ID came from NewID, so it relies
            ' on that row already existing. Prevod picks the pair of values: False writes
            ' ID_Typ=Prijem and Je_Interni=0, True writes PrevodZeSkladu and Je_Interni=1. The
            ' number series value goes through CorrectSQLString with 25 before it is quoted.
            Dim oSQLCommand As New SqlClient.SqlCommand( _
            "UPDATE     DOKLADY_Prijemky SET                   ID_Typ=" & IIf(Prevod = False, Sklad.Enums.DruhPohybu.Prijem, Sklad.Enums.DruhPohybu.PrevodZeSkladu) & ", " & _
                "           Je_Interni=" & IIf(Prevod = False, 0, 1) & ", " & _
                "           Cislo='" & Core.NETCore.Database.CorrectSQLString(CoreOld.CislenaRada_Konecna(CoreOld.enums_DokladyDruhy.doklad_ph_Prijemka), 25) & "', " & _
                "           ID_Doklad=" & -1 & ", " & _
                "           ID_DruhPrijmu=" & IDDruhPrijmu & ", " & _
                "           ID_DruhVydeje=" & -1 & ", " & _
                "           ID_Sklad=" & IDSklad & ", " & _
                "           ID_Stredisko=" & CurrentConnection.mdCurrent.IDStredisko & ", " & _
                "           ID_Dodavatel=" & IDDodavatel & ", " & _
                "           Datum=GetDate(), " & _
                "           ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " " & _
            "WHERE      ID=" & iID, _
            Core.NETCore.Database.Connection)
            oSQLCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oSQLCommand)

            Return iID
        Catch ex As Exception
            ' The Events interface logs to the event list instead of showing a dialog.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                ' Under the Events interface no dialog is raised, so unattended runs are not
                ' blocked. The text holds the method signature and the full exception.
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, _
                    "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Returns the new item ID, or -1 on failure. The item is written as already received
    ''' (PrijmoutNaSklad and PrijmutoNaSklad both 1). The counter price CenaMJ_Pult fills
    ''' Cena_MJ_Pult, Cena_MJ and Cena_Celkem. The discounted price CenaMJ fills the PoSleve, Cizi
    ''' and Nakupni prices. For example, Mnozstvi 2, CenaMJ_Pult 100 and CenaMJ 90 give Cena_Celkem
    ''' 200, Cena_Celkem_PoSleve 180 and Sleva_Castka 20. Sleva is stored as given and is not
    ''' derived from the prices.
    ''' </summary>
    Shared Function CreateItem(ByVal IDPrijemka As Integer, ByVal IDProdukt As Integer, ByVal IDSkladKarta As Integer, _
                                ByVal IDMJednotka As Integer, ByVal Mnozstvi As Double, ByVal Poznamka As String, _
                                ByVal CenaMJ As Double, ByVal CenaMJ_Pult As Double, ByVal Sleva As Double) As Integer

        Try
            ' Unique ID
            Dim iID As Integer = Core.NETCore.Database.NewID("DOKLADY_Polozky")

            ' Numbers go through cSQLnum before being joined into the SQL text. Cizi_Nazev and
            ' Cizi_Kod are set to empty strings.
            Dim oSQLCommand As New SqlClient.SqlCommand( _
            "UPDATE     DOKLADY_Polozky SET        ID_Typ=" & CInt(Sklad.Enums.DruhPohybu.Prijem) & ", " & _
                "           ID_Prijemka=" & IDPrijemka & ", " & _
                "           ID_Doklad=" & -1 & ", " & _
                "           ID_DodaciList=" & -1 & ", " & _
                "           ID_Produkt=" & IDProdukt & ", " & _
                "           ID_SkladKarta=" & IDSkladKarta & ", " & _
                "           ID_DruhPohybu=" & CInt(Sklad.Enums.DruhPohybu.Prijem) & ", " & _
                "           ID_MJednotka=" & IDMJednotka & ", " & _
                "           Mnozstvi_Prijem=" & Core.NETCore.Database.cSQLnum(Mnozstvi) & ", " & _
                "           Cizi_Nazev='', " & _
                "           Cizi_Kod='', " & _
                "           Cena_MJ_Pult=" & Core.NETCore.Database.cSQLnum(CenaMJ_Pult) & ", " & _
                "           Cena_MJ=" & Core.NETCore.Database.cSQLnum(CenaMJ_Pult) & ", " & _
                "           Cena_Celkem=" & Core.NETCore.Database.cSQLnum(CenaMJ_Pult * Mnozstvi) & ", " & _
                "           Cena_MJ_PoSleve=" & Core.NETCore.Database.cSQLnum(CenaMJ) & ", " & _
                "           Cena_Celkem_PoSleve=" & Core.NETCore.Database.cSQLnum(CenaMJ * Mnozstvi) & ", " & _
                "           Cena_MJ_Cizi=" & Core.NETCore.Database.cSQLnum(CenaMJ) & ", " & _
                "           Cena_Celkem_Cizi=" & Core.NETCore.Database.cSQLnum(CenaMJ * Mnozstvi) & ", " & _
                "           Sleva_Procenta=" & Core.NETCore.Database.cSQLnum(Sleva) & ", " & _
                "           Sleva_Castka=" & Core.NETCore.Database.cSQLnum(((CenaMJ_Pult * Mnozstvi) - (CenaMJ * Mnozstvi))) & ", " & _
                "           Cena_MJ_Nakupni=" & Core.NETCore.Database.cSQLnum(CenaMJ) & ", " & _
                "           PrijmoutNaSklad=" & 1 & ", " & _
                "           PrijmutoNaSklad=" & 1 & ", " & _
                "           Je_Zaokrouhleni=" & 0 & " " & _
            "WHERE      ID=" & iID, _
            Core.NETCore.Database.Connection)
            oSQLCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oSQLCommand)

            Return iID
        Catch ex As Exception
            ' Same reporting as in Create: event list for the Events interface, a message box
            ' otherwise.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, _
                    "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Nastaví v Dokladu, že byly polozky prijaty na sklad
    ''' </summary>
    Shared Sub DokladDoPrijemky(ByVal IDDoklad As Integer, ByVal IDPrijemka As Integer)


        ' One batch with two statements. It first moves only those items of the document that are
        ' flagged PrijmoutNaSklad=1 and not yet received (NULL counts as 0). It marks them
        ' received and points them at the receipt. It then writes the document ID into the receipt
        ' header. Items already received are skipped, so running it again with another receipt
        ' does not take them over.
        Try
            Dim oSQLCommand As New SqlClient.SqlCommand( _
            "UPDATE " & _
                "DOKLADY_Polozky " & _
            "SET " & _
                "PrijmutoNaSklad=1, " & _
                "ID_Prijemka=" & IDPrijemka & " " & _
            "WHERE " & _
                "ID_Doklad=" & IDDoklad & _
            " AND PrijmoutNaSklad=1 AND isnull(PrijmutoNaSklad,0)=0 " & _
            "UPDATE DOKLADY_Prijemky SET ID_Doklad=" & IDDoklad & " WHERE ID=" & IDPrijemka & " ", _
            Core.NETCore.Database.Connection)
            oSQLCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oSQLCommand)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, _
                    "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Unlike the functions, the error is rethrown after reporting, so the caller sees the
            ' failure.
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Works the other way from DokladDoPrijemky. Every item on the receipt gets the document ID
    ''' whatever its received flags are, and the receipt header gets it too. Receipt flags and
    ''' ID_Prijemka are left unchanged.
    ''' </summary>
    Shared Sub PrijemkaDoDokladu(ByVal IDDoklad As Integer, ByVal IDPrijemka As Integer)
        Try
            Dim oSQLCommand As New SqlClient.SqlCommand( _
                       "UPDATE " & _
                           "DOKLADY_Polozky " & _
                       "SET " & _
                           "ID_Doklad=" & IDDoklad & " " & _
                       "WHERE " & _
                           "ID_Prijemka=" & IDPrijemka & _
                       " UPDATE DOKLADY_Prijemky SET ID_Doklad=" & IDDoklad & " WHERE ID=" & IDPrijemka & " ", _
                       Core.NETCore.Database.Connection)
            ' Both UPDATE statements run in one ExecuteNonQuery call.
            oSQLCommand.ExecuteNonQuery()
            Core.NETCore.Database.Close(oSQLCommand)
        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, _
                    "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            ' Rethrown after reporting, as in DokladDoPrijemky.
            Throw
        End Try
    End Sub

End Class
End Namespace
