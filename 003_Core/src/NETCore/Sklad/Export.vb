' Builds a warehouse stock file from a saved export definition and can then upload it over FTP.
' The ID in Params loads the settings, which give the warehouse, the output path, the format, a
' surcharge and the FTP details. The file is written on one path per format while its reader is
' open. The writer is closed before the upload starts. Every failure is logged through AddEvent
' rather than raised, and Finally releases the reader, command, writer and FTP client on every
' path.
Imports Core.NETCore.EventsPrivate
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate.UI.UIPrivate
Imports Core.NETCore.EventsPrivate.Enums.PrivateEvent


Namespace NETCore.Sklad

''' <summary>
''' Modul na Export
''' </summary>
''' <remarks></remarks>
Public Class Export

    ''' <summary>
    ''' Metoda provede Export stavů skladu
    ''' </summary>
    ''' <param name="Params">ID definice exportu</param>
    ''' <remarks></remarks>
    Public Shared Sub ExportStavySkladu(ByVal Params As String)
        Dim SQL As New SqlClient.SqlCommand
        Dim SC As SqlClient.SqlDataReader = Nothing
        Dim sw As System.IO.StreamWriter = Nothing
        Dim Export As Setting.SettingForExportStavuSkladu.Settings
        Dim ftp As Communication.ftp.Ftpclient = Nothing
        Try
            AddEvent(_textinfo, "***********************************************************************")
            AddEvent(_textinfo, "Zahájen export stavů skladu ")
            AddEvent(_textinfo, "Načítání nastavení exportu")
            ' Appending "" turns a Nothing Params into an empty string. Val then reads only the
            ' leading digits, so "12abc" loads definition 12, and an empty or non-numeric value
            ' loads definition 0.
            Export = Core.Setting.SettingForExportStavuSkladu.GetExportSettings(CInt(Val(Params & "")))
            ' An ID of -1 marks a failed load. Exit Try jumps to Finally, so no file is created.
            If Export.ID = -1 Then
                AddEvent(_textinfo, "#ERR# Nastala chyba při načítání nastavení exportu")
                Exit Try
            End If
            AddEvent(_textinfo, "Export stavu skladu : " & Core.Sklad.UI.NazevSkladu(Export.IDSklad, True) & " do souboru :" & Export.OutputFolder & "\" & Export.OutputFile)
            ' False overwrites any existing file instead of appending. An export definition whose
            ' Format matches neither enum value still produces an empty file, and that file is
            ' still uploaded.
            sw = New System.IO.StreamWriter(Export.OutputFolder & "\" & Export.OutputFile, False, System.Text.Encoding.UTF8)
            Select Case Export.Format
                Case ExportType.Dorvonia
                    ' Dorvonia has no header line. Without ZahrnoutNuloveStavy, only cards with
                    ' positive stock are listed. The Left Join keeps cards whose product is
                    ' missing, which gives an empty ID and code.
                    SQL.CommandText = "select SKLAD_Produkty.ID, " & _
                            "       SKLAD_Produkty.Kod_Zbozi, " & _
                            "       SkladKarty.MJ_FIFO as Skladem " & _
                            "from (SELECT ID, ID_PRodukt, MJ_FIFO FROM SKLAD_Karty with (nolock) " & _
                            "WHERE ID_Sklad= " & CStr(Export.IDSklad) & IIf(Export.ZahrnoutNuloveStavy, " ", " AND MJ_FIFO > 0 ") & " ) SkladKarty " & _
                            "Left Join " & _
                            "SKLAD_Produkty with (nolock) ON SkladKarty.ID_Produkt = SKLAD_Produkty.ID "
                    SQL.Connection = Database.Connection
                    SC = SQL.ExecuteReader
                    Do While SC.Read
                        ' Appending "" turns a DB null into an empty field, so a card without a
                        ' product is written as ";;qty". The quantity uses the default string
                        ' conversion, unlike the NSG rows.
                        sw.WriteLine(Trim((SC.Item("ID") & "")) & ";" & Trim((SC.Item("Kod_Zbozi") & "")) & ";" & SC.Item("Skladem"))
                    Loop
                Case ExportType.NSG
                    ' This header fixes the column order that each NSG row below writes.
                    sw.WriteLine("oznaceni_vyrobce;oznaceni_produktu;cena_bez_dbh;stav_skladu")
                    ' One row is produced per parent group and brand. The price is the
                    ' stock-weighted average FIFO price raised by Prirazka percent. For example,
                    ' 10 units at 5 and 30 at 7 give (50+210)/40 = 6.5, and a surcharge of 20
                    ' gives 7.8. A group with zero total stock gets price 0 and avoids division by
                    ' zero.
                    SQL.CommandText = "DECLARE @PercentAdd decimal(18,3) ; SET @PercentAdd = " & CStr(Export.Prirazka) & " " & _
                                        "DECLARE @IDSklad decimal(18,3) ; SET @IDSklad = " & CStr(Export.IDSklad) & " " & _
                                        " " & _
                                        "select  sum(isnull(SkladKarty.MJ_FIFO,0.0)) as Skladem , " & _
                                        "CASE WHEN sum(ISNULL(SKLADKarty.MJ_FIFO,0.0)) > 0 THEN (sum(isnull(SKLADKarty.FIFO_Cena,0.0) * isnull(SKLADKarty.MJ_FIFO,0.0)) / sum(isnull(SKLADKarty.MJ_FIFO,0.0))) * (1.00 + (@PercentAdd /100.00)) ELSE 0.0 END  as FIFOCena , " & _
                                        "Skupiny.Kod_Zbozi as KodSkupiny, " & _
                                        "Skupiny.TecDoc_BrandName as Vyrobce " & _
                                        "from  (SELECT ID, ID_PRodukt, MJ_FIFO, FIFO_Cena  FROM SKLAD_Karty with (nolock) WHERE  ID_Sklad=@IDSklad) SkladKarty  " & _
                                        "Left Join  " & _
                                        "SKLAD_Produkty with (nolock) ON SkladKarty.ID_Produkt = SKLAD_Produkty.ID " & _
                                        "LEFT JOIN " & _
                                        "SKLAD_Produkty Skupiny with (nolock) ON Skupiny.ID = SKLAD_Produkty.ID_Parent " & _
                                        "where  SKLADKarty.ID is not null " & IIf(Export.ZahrnoutNuloveStavy, " ", " AND SkladKarty.MJ_FIFO > 0 ") & "  " & _
                                        "group by Skupiny.Kod_Zbozi, Skupiny.TecDoc_BrandName "
                    SQL.Connection = Database.Connection
                    SC = SQL.ExecuteReader
                    Do While SC.Read
                        sw.WriteLine(Trim((SC.Item("Vyrobce") & "")) & ";" & Trim((SC.Item("KodSkupiny") & "")) & ";" & Database.cSysnum(SC.Item("FIFOCena")) & ";" & Database.cSQLnum(SC.Item("Skladem")))
                    Loop
            End Select
            AddEvent(_textinfo, "Soubor vytvořen")
            ' Closing here flushes the file to disk and releases it before PutFile reads it. The
            ' second Close in Finally has no further effect on a closed writer.
            If sw IsNot Nothing Then
                sw.Close()
            End If

            If Export.FTPUpload Then
                ' Upload na FTP
                AddEvent(_textinfo, "Odesílání na FTP")
                ftp = New Core.Communication.ftp.Ftpclient
                ' The port is always 21, and the active or passive mode comes from the settings.
                ' If the connection fails, nothing is uploaded or logged, and the client is still
                ' closed below.
                If ftp.ConnectToServer(Export.FTPServer, 21, IIf(Export.FTPUseActive, Communication.ftp.Ftpclient.ConnectionModes.Active, Communication.ftp.Ftpclient.ConnectionModes.Passive), Export.FTPLogin, Export.FTPPass) Then
                    Dim Files() As String = ftp.GetFileList
                    If Files IsNot Nothing Then
                        Dim f As String
                        For Each f In Files
                            ' Names are compared after trimming. A failed delete is only logged,
                            ' and the upload is still attempted.
                            If Trim(f) = Trim(Export.FTPFilename) Then
                                If ftp.DeleteFile(Export.FTPFilename) Then
                                    AddEvent(_textinfo, "Na FTP nalezen soubor stejného názvu. Soubor na FTP byl odstraněn")
                                Else
                                    AddEvent(_textinfo, "Na FTP nalezen soubor stejného názvu. Soubor se nepodařilo odstranit")
                                End If
                            End If
                        Next
                    End If
                    If ftp.PutFile(Export.OutputFolder & "\" & Export.OutputFile, Export.FTPFilename) Then
                        AddEvent(_textinfo, "Odesílání souboru na FTP dokončeno")
                    Else
                        ' The message comes from the last Win32 error code recorded by a DLL call,
                        ' so it may not describe the FTP failure itself.
                        Dim er As New System.ComponentModel.Win32Exception(Err.LastDllError)
                        AddEvent(_textinfo, "#ERR# Odesílání souboru na FTP se nezdařilo : " & er.Message.ToString)
                    End If
                End If
                ftp.CloseConnection()
                ' Clearing the reference stops Finally from closing the connection a second time.
                ftp = Nothing
            End If

        Catch ex As Exception
            ' The exception is swallowed after logging, so the caller cannot tell that the export
            ' failed.
            AddEvent(_textinfo, "#ERR# Chyba při exportu stavu skladu : " & ex.Message.ToString)
        Finally
            ' SC is still Nothing if the failure happened before any query ran.
            Close(SC, SQL)
            If sw IsNot Nothing Then
                sw.Close()
            End If
            If ftp IsNot Nothing Then
                ftp.CloseConnection()
            End If
        End Try
        AddEvent(_textinfo, "***********************************************************************")
    End Sub
    Private Sub FTPEvent(ByVal e As Object)

    End Sub

    ''' <summary>
    ''' These values are compared against Export.Format, so 1 selects the Dorvonia layout and 2 the
    ''' NSG layout.
    ''' </summary>
    Public Enum ExportType
        Dorvonia = 1
        NSG = 2
    End Enum
End Class
End Namespace
