' Keeps a local list of vehicle manufacturers in TecDoc_VehicleManufacturers and loads it into
' combo boxes. Update empties the table, then calls the TecDoc service once for carType 1 and once
' for carType 2, and stores each returned manufacturer through Add with that number in Typ. The
' LoadVehicleManufacturers overloads read the rows of one Typ sorted by name and select the item
' whose ManuID equals SelectedID, or the first item when none matches.
Imports Core.TecDocProxy
Imports Core.Setting

Namespace NETCore.TecDoc

    Public Class VehicleManufacturers

        Public Shared Sub Add(ByVal ManufacturerID As Integer, ByVal ManufacturerName As String, ByVal Typ As Integer)

            Dim cmd As New SqlClient.SqlCommand("INSERT INTO        TecDoc_VehicleManufacturers                    " & _
                                                            "(ManuID ,                    " & _
                                                              " ManuName,                    " & _
                                                              " Typ ) " & _
                                                               "SELECT             " & ManufacturerID & ",                    @ManuName ,                  " & Typ & "                    ", Database.Connection)
            ' A space is stored before each name, as in BrandsFilter.Add; both loaders Trim it
            ' away for display.
            cmd.Parameters.AddWithValue("@ManuName", " " & ManufacturerName)
            cmd.ExecuteNonQuery()
            Database.Close(cmd)
        End Sub

        ''' <summary>
        ''' Any exception, including one raised after the DELETE has run, ends in a message box and
        ''' is not rethrown, so a failed service call can leave the table empty or holding only
        ''' carType 1.
        ''' </summary>
        Public Shared Sub Update()

            Try

                'V3_NEW
                If SettingForTecDoc.ActiveTecDocAccessViaEshop = True Then  'Možnost pøes API - otevøeno okno 
                    ' When access goes through the eshop, UI.AddDynamicAdress is called before any
                    ' service request is sent.
                    UI.AddDynamicAdress()
                End If

                Dim srv As New TecDocProxy.TecdocToCatService
                ' The whole table is cleared before the first request, so the fetched list
                ' replaces the old rows rather than being merged with them.
                Dim cmd As New SqlClient.SqlCommand("DELETE TecDoc_VehicleManufacturers ", Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)


                'V3_NEW
                Dim TradingVehicleRecord As TecDocProxy.VehicleManufacturers3Record
                Dim TradingVehicleResponse As TecDocProxy.VehicleManufacturers3Response

                Dim TradingVehicleRequest As New TecDocProxy.VehicleManufacturers3Request
                TradingVehicleResponse = New TecDocProxy.VehicleManufacturers3Response

                ' The request settings come from SettingForTecDoc. Only carType changes between
                ' the two calls, so the second call reuses this request object.
                TradingVehicleRequest.provider = SettingForTecDoc.Provider
                TradingVehicleRequest.lang = SettingForTecDoc.Lang
                TradingVehicleRequest.carType = 1
                TradingVehicleRequest.countryGroupFlag = False
                TradingVehicleRequest.countriesCarSelection = SettingForTecDoc.CountryGroup
                TradingVehicleRequest.evalFavor = False
                TradingVehicleRequest.favouredList = 1


                'CAR 1
                TradingVehicleResponse = srv.getVehicleManufacturers3(TradingVehicleRequest)
                ' Each record's manuId and manuName are passed to Add with Typ 1; an empty array
                ' adds no rows.
                For Each TradingVehicleRecord In TradingVehicleResponse.data.array
                    Add(TradingVehicleRecord.manuId, TradingVehicleRecord.manuName, 1)

                Next

                'CAR 2
                TradingVehicleRequest.carType = 2
                TradingVehicleResponse = srv.getVehicleManufacturers3(TradingVehicleRequest)
                For Each TradingVehicleRecord In TradingVehicleResponse.data.array
                    Add(TradingVehicleRecord.manuId, TradingVehicleRecord.manuName, 2)

                Next

            Catch ex As Exception
                MsgBox(Translator.LocalizedStringByKey("<LS:2959#>") + " " + Err.Description.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Appends to cbo without clearing it first, unlike the four-argument overload, so calling
        ''' it twice lists every manufacturer twice. If the list is empty, the selection is left as
        ''' it was.
        ''' </summary>
        Public Shared Sub LoadVehicleManufacturers(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Typ As Integer, ByVal SelectedID As Integer)
            Dim cmd As New SqlClient.SqlCommand("SELECT * FROM TecDoc_VehicleManufacturers WHERE Typ=" & Typ & " ORDER BY ManuName ASC ", Database.Connection)

            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

            Do While dr.Read = True
                cbo.Items.Add(dr.Item("ManuID"), Trim(dr.Item("ManuName") & ""))
            Loop
            dr.Close()
            Database.Close(cmd)

            With cbo
                If .Items.Count > 0 Then
                    If SelectedID > -1 Then
                        ' e.g. with items whose ManuID is 5, 9 and 12, SelectedID 9 selects index
                        ' 1 and leaves the sub; SelectedID 7, or any value of -1 or less, falls
                        ' through to index 0.
                        For i = 0 To .Items.Count - 1
                            If .Items(i).DataValue = SelectedID Then
                                .SelectedIndex = i
                                Exit Sub
                            End If
                        Next
                    End If
                    .SelectedIndex = 0
                End If
            End With

        End Sub

        ''' <summary>
        ''' Clears cbo, and when AddNullValue is True puts an entry with value -1 at index 0. A
        ''' SelectedID of -1, or one that matches nothing, then falls back to that entry rather than
        ''' to the first manufacturer.
        ''' </summary>
        Public Shared Sub LoadVehicleManufacturers(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Typ As Integer, ByVal SelectedID As Integer, ByVal AddNullValue As Boolean)
            cbo.Items.Clear()
            If AddNullValue = True Then
                cbo.Items.Add(-1, Translator.LocalizedStringByKey("<LS:2967#>"))
            End If
            Dim cmd As New SqlClient.SqlCommand("SELECT * FROM TecDoc_VehicleManufacturers WHERE Typ=" & Typ & " ORDER BY ManuName ASC ", Database.Connection)

            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

            Do While dr.Read = True
                cbo.Items.Add(dr.Item("ManuID"), Trim(dr.Item("ManuName") & ""))
            Loop
            dr.Close()
            Database.Close(cmd)

            With cbo
                If .Items.Count > 0 Then
                    If SelectedID > -1 Then
                        For i = 0 To .Items.Count - 1
                            If .Items(i).DataValue = SelectedID Then
                                .SelectedIndex = i
                                Exit Sub
                            End If
                        Next
                    End If
                    .SelectedIndex = 0
                End If
            End With

        End Sub
    End Class

End Namespace
