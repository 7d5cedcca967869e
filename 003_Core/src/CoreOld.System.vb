Imports System.IO
Imports Core.NETCore.UserInterface

Partial Public Class CoreOld

    ''' <summary>
    ''' Gathers small lookups and utilities on the current ADO connection: the user's group, counts
    ''' of the user's open tasks, a payment-form name, a full data wipe, loading company details
    ''' from an encoded licence file, a help form, and a dispatcher that runs scheduled tasks by
    ''' key. The licence path runs SYNAPTIC_LoadLicenceFile, then GetLicenceInfo, then DeCrypt for
    ''' each field. EnCrypt produces the format DeCrypt reads back. Most database methods open a
    ''' recordset, read the first row, then close it. Errors are either passed to UI.RaiseErr or
    ''' turned into -1.
    ''' </summary>
    Public Function UZIVATELE_GetIDSkupiny() As Integer
        Try
            Dim RST As New ADODB.Recordset
            RST.Open("SELECT * from UZIVATELE_Ucty where ID=" & CurrentConnection.mdCurrent.User.IDAccount, CurrentConnection.mdCurrent.ADO, 2, 3)
            If RST.EOF = False Then
                UZIVATELE_GetIDSkupiny = Val(RST.Fields("ID_Skupina").Value & "")
            Else
                UZIVATELE_GetIDSkupiny = -1
            End If
            RST.Close()
            RST = Nothing
        Catch
            ' Errors here are not reported; the caller only sees -1. A null ID_Skupina becomes 0
            ' through Val.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' UKOLY_GetPocetUkolu fills this, and Nesplnene is the sum of the other two fields.
    ''' </summary>
    Public Structure structure_Ukoly

        Dim Nesplnene As Integer
        Dim NesplneneNaDnes As Integer
        Dim NesplnenePoTerminu As Integer

    End Structure


    ''' <summary>
    ''' Both queries count only tasks assigned to the current user and not marked done, with a null
    ''' Splneno counted as not done. Any field not yet assigned when an error occurs keeps its
    ''' default of 0.
    ''' </summary>
    Public Function UKOLY_GetPocetUkolu() As structure_Ukoly
        Dim RST As New ADODB.Recordset
        Try

            ' Today's window runs from 00:00:00 to 23:59:59 of the server date. The date goes into
            ' the SQL as dd.MM.yyyy text, so the comparison depends on the database reading that
            ' format.
            RST.Open("SELECT Count(ID) as CountID from (SELECT * from UKOLY " & _
                     "WHERE     ID_Pridelen=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                     "           isnull(Splneno,0)=0 AND " & _
                     "           Datum_Termin<='" & Format(DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, " dd.MM.yyyy") & " 23:59:59' AND " & _
                     "           Datum_Termin>='" & Format(DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime, " dd.MM.yyyy") & " 00:00:00' " & _
                     ")DTBL", CurrentConnection.mdCurrent.ADO, 1, 1)

            If RST.EOF = False Then
                UKOLY_GetPocetUkolu.NesplneneNaDnes = RST.Fields("CountID").Value
            Else
                UKOLY_GetPocetUkolu.NesplneneNaDnes = 0
            End If
            RST.Close()

            ' Overdue means a deadline at or before 23:59:59 of the previous day. On the first of
            ' a month, Day - 1 is 0, and DateSerial rolls it back to the last day of the previous
            ' month. The two windows do not overlap, so the sum below counts no task twice. Tasks
            ' with a null Datum_Termin fall in neither window.
            RST.Open("SELECT Count(ID) as CountID from (SELECT * from UKOLY " & _
                     " WHERE     ID_Pridelen=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                     "           isnull(Splneno,0)=0 AND " & _
                     "           Datum_Termin<='" & Format(DateSerial(DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime.Year, DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime.Month, DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime.Day - 1), " dd.MM.yyyy") & " 23:59:59') DTBL", _
                     CurrentConnection.mdCurrent.ADO, 1, 1)

            If RST.EOF = False Then
                UKOLY_GetPocetUkolu.NesplnenePoTerminu = RST.Fields("CountID").Value
            Else
                UKOLY_GetPocetUkolu.NesplnenePoTerminu = 0
            End If
            RST.Close()
            RST = Nothing

            ' Tasks due after today are not part of this total.
            UKOLY_GetPocetUkolu.Nesplnene = UKOLY_GetPocetUkolu.NesplnenePoTerminu + UKOLY_GetPocetUkolu.NesplneneNaDnes

        Catch
            ' Close is called only when the recordset is still open, because closing one that is
            ' already closed raises another error inside the handler.
            If RST IsNot Nothing AndAlso (RST.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RST.Close()
            UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try

    End Function

    ''' <summary>
    ''' Returns the trimmed name, "---" when the ID has no row, or the empty string set below when
    ''' an error is reported.
    ''' </summary>
    Public Function CISELNIK_GetNazevFormyUhrady(ByVal ID As Integer) As String
        CISELNIK_GetNazevFormyUhrady = ""
        Try
            Dim RST As New ADODB.Recordset
            RST.Open("SELECT * from DOKLADY_CIS_FormyUhrady  where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            If RST.EOF = False Then
                ' Appending "" turns a null FormaUhrady into an empty string before Trim.
                CISELNIK_GetNazevFormyUhrady = Trim(RST.Fields("FormaUhrady").Value & "")
            Else
                CISELNIK_GetNazevFormyUhrady = "---"
            End If

            RST.Close()
            RST = Nothing
        Catch
            UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), False)
        End Try
    End Function

#Region "SYSTEM"
    ''' <summary>
    ''' Nothing runs unless the user confirms with Yes. The statements run one at a time with no
    ''' transaction or error handling. An exception stops the sequence and reaches the caller,
    ''' leaving the tables already processed emptied.
    ''' </summary>
    Public Sub Clear_System()
        If MsgBox(Translator.LocalizedStringByKey("<LS:905#>"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim Recordset As New ADODB.Recordset
            Recordset.Open("DELETE DOKLADY", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_DodaciListy", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_DPH", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_Polozky", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_Polozky_Predimport", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_Polozky_Sernum", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_Prijemky", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_RozpisDPH", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_DPH", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE DOKLADY_Uhrady", CurrentConnection.mdCurrent.ADO, 2, 3)

            Recordset.Open("DELETE OBJEDNAVKY", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE OBJEDNAVKY_Polozky", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE POHLEDAVKY", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE POHLEDAVKY_Reseni", CurrentConnection.mdCurrent.ADO, 2, 3)

            Recordset.Open("DELETE SKLAD_Karty", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE SKLAD_Kosik", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE SKLAD_Produkty_Ceny", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE SKLAD_Produkty_Nahrady", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE SKLAD_Produkty_Obrazky", CurrentConnection.mdCurrent.ADO, 2, 3)


            Recordset.Open("DELETE SN_Banka_Vypisy", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE SN_Banka_Vypisy_Polozky", CurrentConnection.mdCurrent.ADO, 2, 3)
            Recordset.Open("DELETE SN_Banka_Vypisy_Polozky_Ostre", CurrentConnection.mdCurrent.ADO, 2, 3)


            Recordset.Open("DELETE SKLAD_Produkty", CurrentConnection.mdCurrent.ADO, 2, 3)
            ' Every number series starts counting from 1 again.
            Recordset.Open("UPDATE GLOBAL_CiselneRady SET ID_Aktual=1", CurrentConnection.mdCurrent.ADO, 2, 3)
            ' Contact rows with IDs up to 5 survive. This includes row 0, which
            ' SYNAPTIC_LoadLicenceFile writes.
            Recordset.Open("DELETE SYSTEM_Kontakty where ID>5", CurrentConnection.mdCurrent.ADO, 2, 3)

        End If
    End Sub

#End Region

#Region "SYNAPTIC LICENCOVÁNÍ"

    ''' <summary>
    ''' Returns False when the dialog is cancelled. Otherwise it returns True, even if contact row 0
    ''' does not exist and nothing was written.
    ''' </summary>
    Public Function SYNAPTIC_LoadLicenceFile() As Boolean

        Dim [OF] As New OpenFileDialog
        [OF].Filter = "Ixleza licence file (*.snl)|*.snl"
        If ([OF].ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' If GetLicenceInfo fails and RaiseErr returns, the structure comes back with its
            ' fields unset, and those unset values are what get written.
            With GetLicenceInfo("<LICENCE_KEY>", [OF].FileName)
                Dim RST As New ADODB.Recordset


                RST.Open("SELECT * from SYSTEM_Kontakty where ID=0", CurrentConnection.mdCurrent.ADO, 2, 3)
                If (RST.EOF = False) Then

                    RST.Fields("NazevFirmy").Value = .NazevFirmy
                    RST.Fields("Ulice").Value = .Ulice
                    RST.Fields("Mesto").Value = .Mesto
                    RST.Fields("Okres").Value = .Okres
                    RST.Fields("Kraj").Value = .Kraj
                    RST.Fields("PSC").Value = .PSC
                    RST.Fields("ICO").Value = .ICO
                    RST.Fields("DIC").Value = .DIC
                    RST.Update()

                End If
                RST.Close()
                RST = Nothing

                Return True
            End With


        End If
        Return False
    End Function

    Public Structure structure_LicenceInfo

        Dim NazevFirmy As String
        Dim Ulice As String
        Dim Mesto As String
        Dim Okres As String
        Dim Kraj As String
        Dim PSC As String
        Dim Stat As String
        Dim ICO As String
        Dim DIC As String

    End Structure


    ''' <summary>
    ''' Only the text after the first separator literal is used. Parts 1 to 9 map to the nine fields
    ''' in order. A file with fewer parts throws inside the Try, and fields already decoded keep
    ''' their values.
    ''' </summary>
    Public Function GetLicenceInfo(ByVal EncodeKey As String, ByVal LicenceFile As String) As structure_LicenceInfo

        GetLicenceInfo = Nothing

        Try
            Dim Str As String = ""
            ' File number 1 is fixed. Input reads a single delimited field, so the whole encoded
            ' text must be in the first field of the file.
            FileOpen(1, LicenceFile, OpenMode.Input, OpenAccess.Read, OpenShare.LockRead)
            Input(1, Str)
            FileClose(1)
            Dim Casti() As String = Split(Str, "SYNAPTIC_LICENCE_FILE")

            GetLicenceInfo.NazevFirmy = DeCrypt(EncodeKey, Casti(1))
            GetLicenceInfo.Ulice = DeCrypt(EncodeKey, Casti(2))
            GetLicenceInfo.Mesto = DeCrypt(EncodeKey, Casti(3))
            GetLicenceInfo.Okres = DeCrypt(EncodeKey, Casti(4))
            GetLicenceInfo.Kraj = DeCrypt(EncodeKey, Casti(5))
            GetLicenceInfo.PSC = DeCrypt(EncodeKey, Casti(6))
            GetLicenceInfo.Stat = DeCrypt(EncodeKey, Casti(7))
            GetLicenceInfo.ICO = DeCrypt(EncodeKey, Casti(8))
            GetLicenceInfo.DIC = DeCrypt(EncodeKey, Casti(9))

        Catch
            UI.RaiseErr(Translator.LocalizedStringByKey("<LS:906#>"), System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try


    End Function

    ''' <summary>
    ''' Each character code is multiplied by the code of every key character. The product is written
    ''' in decimal followed by ".", and then every character of that text is raised by 10. Example:
    ''' Data "A" (65) with Key "AB" (65, 66) gives 278850, then "278850.", then "&lt;ABB?:8".
    ''' Hodnota is a Long, so a long enough key makes the product overflow and throw.
    ''' </summary>
    Public Function EnCrypt(ByVal Key As String, ByVal Data As String) As String

        EnCrypt = ""
        Dim i As Integer
        Dim I1 As Integer
        Dim I2 As Integer
        Dim Hodnota As Long

        For i = 1 To Len(Data)
            Hodnota = Asc(Mid(Data, i, 1))
            For I1 = 1 To Len(Key)
                Hodnota = Hodnota * Asc(Mid(Key, I1, 1))
            Next
            EnCrypt = EnCrypt & Hodnota & "."
        Next i


        Dim Str2 As String = ""
        For I2 = 1 To Len(EnCrypt)
            Str2 = Str2 & Chr(Asc(Mid(EnCrypt, I2, 1)) + 10)
        Next
        EnCrypt = Str2
    End Function
    ''' <summary>
    ''' Reverses EnCrypt. Each character is lowered by 10, the text is split on ".", and each number
    ''' is divided by every key code. Example: "&lt;ABB?:8" becomes "278850.", then 278850 / 65 =
    ''' 4290 and 4290 / 66 = 65, giving "A". With the wrong key the divisions leave remainders, so
    ''' the rounded values give other characters, or Chr throws.
    ''' </summary>
    Public Function DeCrypt(ByVal Key As String, ByVal Data As String) As String

        Dim i As Integer
        Dim I1 As Integer
        Dim Hodnota As Long
        Dim X1 As String = ""
        Dim X2 As String = ""


        DeCrypt = ""
        For i = 1 To Len(Data)
            X1 = X1 & Chr(Asc(Mid(Data, i, 1)) - 10)
        Next i


        X2 = X2 & X1

        Data = X2

        Dim Arra() = Split(Data, ".")
        ' The split leaves an empty element after the final ".", and Length - 2 skips it.
        For i = 0 To Arra.Length - 2
            Hodnota = Val(Arra(i))

            For I1 = 1 To Len(Key)
                Hodnota = Hodnota / Asc(Mid(Key, I1, 1))
            Next
            DeCrypt = "" & DeCrypt & Chr(Hodnota)
        Next
    End Function

#End Region

#Region "NÁPOVĚDA"

    ''' <summary>
    ''' Tag is set before Nacist and Show are called. Show is modeless, so this method returns
    ''' straight away.
    ''' </summary>
    Public Sub HELP_ShowFormInfo(ByVal IDInfo As Integer)
        Dim Frm As New FrmInfo
        Frm.Tag = IDInfo
        Frm.Nacist()
        Frm.Show()

    End Sub

#End Region

#Region "TASKS"
    ''' <summary>
    ''' A key that matches no case does nothing. Params is passed through unchanged to the tasks
    ''' that take it. Only some tasks catch their own errors, so the rest propagate to the caller.
    ''' </summary>
    Public Sub TASK_Run(ByVal TaskKey As String, ByVal Params As String)

        Select Case TaskKey

            Case "VBPHL"
                Core.NETCore.PohledavkyBaliky.BalikPohledavek.CreateAutomatic(False)

            Case "PSBPHL"
                df.TASK_PrehodnotitBalikyPohledavek()

            Case "PFSTDKL"
                df.TASK_PrehodnotitFinancniStavDokladu()

            Case "IMPBANKVPGEM"
                TASK_ImportBankovnichVypisuGemini(Params)

            Case "IMPKLCNBAD"
                ' This key fetches the current day's rates, and the next key fetches the previous
                ' day's.
                NETCore.WorldRegions.ExchangeRatesDownload.Download(Now, False)

            Case "IMPKLCNBPD"
                NETCore.WorldRegions.ExchangeRatesDownload.Download(Now.AddDays(-1), False)

            Case "SENDMAILNAKLLISTY"
                Core.Communication.Zasilky.NaklListy.DefaultInstance.SendInfo()

            Case "AUTOPARTNERSTAVY"
                NETCore.Partneri.Dodavatel.StavySkladu.AutoPartner.Import_SQLProcedure(False, Params)

            Case "GORECKISTAVY"
                NETCore.Partneri.Dodavatel.StavySkladu.Gorecki.Import_SQLProcedure(False, Params)

            Case "DORVONIASTAVY"
                NETCore.Partneri.Dodavatel.StavySkladu.Dorvonia.Import_SQLProcedure(False, Params)

            Case "STAVSKLAD"
                NETCore.Sklad.Export.ExportStavySkladu(Params)

            Case "TECDOCACTIVATEIP"

                NETCore.TecDoc.UI.AddDynamicAdress()

            Case "IMPSKUPINY"
                NETCore.Import.Skupiny.Import(Params)

            Case "NSGSTAVY"
                NETCore.Partneri.Dodavatel.StavySkladu.NSG.Import_Procedure(False, Params)

            Case "VYPOBRATIDENT"
                NETCore.Produkty.Skupina.VypocetIndetifikatoruObratkovosti(True)

            Case "SYNC"

                ' Val turns non-numeric Params into 0. An invalid configuration logs a private
                ' event and does not run the sync.
                Dim NsM As New IxlezaSyncManagerConfiguration(Val(Params & ""))
                If (NsM.Valid) Then

                    Dim SM As New IxlezaSyncManager(NsM)
                    SM.RunSyncManager()

                Else
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "SYNC:Neplatná konfigurace")

                End If

            Case "RCREFRESH"
                NETCore.Ceny.Nakupni.Skupinove.UpdateRefferencePrices(-1, NETCore.Produkty.Enums.UrovenSkladu._unknown, -1, True)

        End Select

    End Sub

    ''' <summary>
    ''' Returns 0 on success, or the error number after reporting it. TASK_Run ignores this value.
    ''' </summary>
    Private Function TASK_ImportBankovnichVypisuGemini(ByVal Params As String) As Integer


        Try

            Dim I As New Core.Banky.Importer()
            I.Import_Gemini(Params, False)
            Return 0
        Catch

            UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), False)
            Return Err.Number
        End Try


    End Function

    Private Sub TASK_PrehodnotitFinancniStavDokladu()

        Dim RST As New ADODB.Recordset
        RST.Open("SELECT * from DOKLADY where isnull(JE_Uhrazeno,0)=0 ", CurrentConnection.mdCurrent.ADO, 1, 1)


        While (Not RST.EOF)

            Try



            Catch
                UI.RaiseErr(Err.Description.ToString, System.Reflection.MethodBase.GetCurrentMethod(), False)
            End Try

            MainForm.GetNew.RaiseProgress(RST.RecordCount, RST.AbsolutePosition, Translator.LocalizedStringByKey("<LS:907#>"))
            RST.MoveNext()
        End While

        RST.Close()
        RST = Nothing

        MainForm.GetNew.RaiseProgress()

    End Sub

    Private Sub TASK_PrehodnotitBalikyPohledavek()

        Dim RST As New ADODB.Recordset
        ' Cursor type 1 with lock type 1 is a keyset, read-only ADO cursor, which provides the
        ' RecordCount used for progress.
        RST.Open("SELECT * from DOKLADY where isnull(JE_Uhrazeno,0)=0 AND ID_TypDokladu=6 ", CurrentConnection.mdCurrent.ADO, 1, 1)


        While (Not RST.EOF)

            Try


                ' Appending "" before Val turns a null ID into 0. An error for one document is
                ' reported and the loop goes on to the next.
                df.POHLEDAVKY_PrehodnotitReseniBaliku(Val(RST.Fields("ID").Value & ""))


            Catch
                UI.RaiseErr(Err.Description.ToString, System.Reflection.MethodBase.GetCurrentMethod(), False)
            End Try

            MainForm.GetNew.RaiseProgress(RST.RecordCount, RST.AbsolutePosition, Translator.LocalizedStringByKey("<LS:908#>"))
            RST.MoveNext()
        End While

        RST.Close()
        RST = Nothing

        MainForm.GetNew.RaiseProgress()

    End Sub

#End Region

End Class
