' Sends cash-register documents to two kinds of fiscal device and defines a print-job settings
' holder plus an export-kind enum. The FT4000 methods read header data for a document ID over the
' shared Core.NETCore.Database.Connection. They close the reader and command, wrap the data with
' caller-supplied amounts in a content object, and return whatever FT4000Control reports. The
' FM520 methods either show a modal preview built from GetParagonObsah_FM520, or open a serial
' link from stored port settings, print, and close it. Every query inserts the integer ID straight
' into the SQL text.
Imports Core.Enums
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid

Namespace Printing

    Partial Public Class Print

        ''' <summary>
        ''' Carries the parameters of one print job as public mutable fields. Copies, quality and
        ''' paper source stay strings, so nothing here parses or validates them.
        ''' </summary>
        Public Class PrintSetting

            ''' <summary>
            ''' These initializers are always overwritten, because the only constructor assigns
            ''' every field from its arguments.
            ''' </summary>
            Public icDocID As Int32 = -1
            Public icDocName As String = ""
            Public icQry As String = ""
            Public icQry2 As String = ""
            Public icQry3 As String = ""
            Public icQry4 As String = ""
            Public icQry5 As String = ""
            Public icUser As String = ""
            Public icPrinter As String = ""
            Public icPrinterCopies As String = ""
            Public icPrinterQuality As String = ""
            Public icPrinterPaperSource As String = ""

            ''' <summary>
            ''' Stays uDefault when a caller omits the optional last constructor argument.
            ''' </summary>
            Public iUsePrintServer As PrinterUseTCPServer = PrinterUseTCPServer.uDefault

            'Standartní konstruktor
            Public Sub New(ByVal cDocID As Int32, ByVal cDocName As String, ByVal cQry As String, ByVal cQry2 As String, ByVal cQry3 As String, ByVal cQry4 As String, ByVal cQry5 As String, ByVal cUser As String, ByVal cPrinter As String, ByVal cPrinterCopies As String, ByVal cPrinterQuality As String, ByVal cPrinterPaperSource As String, Optional ByVal UsePrintServer As PrinterUseTCPServer = PrinterUseTCPServer.uDefault)
                icDocID = cDocID
                icDocName = cDocName
                icQry = cQry
                icQry2 = cQry2
                icQry3 = cQry3
                icQry4 = cQry4
                icQry5 = cQry5
                icUser = cUser
                icPrinter = cPrinter
                icPrinterCopies = cPrinterCopies
                icPrinterQuality = cPrinterQuality
                icPrinterPaperSource = cPrinterPaperSource

                iUsePrintServer = UsePrintServer
            End Sub
        End Class

        ''' <summary>
        ''' The explicit values 1 and 2 pin the integer behind each member, so reordering or
        ''' inserting members does not change stored or compared numbers.
        ''' </summary>
        Public Enum ExportItemsType As Integer
            VydaneDoklady = 1
            DodaciListy = 2
        End Enum

#Region " Fiskalni modul "

        ''' <summary>
        ''' Looks up the receipt document's number and issuer by ID, then passes them with the ten
        ''' per-payment-type amounts and the purpose text to FT4000Control.PrintVklad. If no row
        ''' matches, both strings stay empty and printing still goes ahead.
        ''' </summary>
        Public Shared Function PrintVkladOnFiskal_FT4000(ByVal IDDoklad As Integer, ByVal CastkaHotovost As Double, ByVal CastkaPlatebniKarta As Double, ByVal CastkaStravenky As Double, ByVal CastkaSeky As Double, ByVal CastkaPL6 As Double, ByVal CastkaPL7 As Double, ByVal CastkaPL8 As Double, ByVal CastkaPL9 As Double, ByVal CastkaPL10 As Double, ByVal Ucel As String) As Core.hardware.FT4000Control.FiskalDataProcessedResult
            Dim InterniCisloDokladu As String = ""
            Dim cmd As New SqlCommand("" _
            & " select Cislo,Uzivatel from DOKLADY_PrijmoveDoklady " _
            & " left join v_UZIVATELE_Jmeno on DOKLADY_PrijmoveDoklady.ID_Uzivatel = v_UZIVATELE_Jmeno.id " _
            & " WHERE DOKLADY_PrijmoveDoklady.ID = " & IDDoklad, Core.NETCore.Database.Connection)
            ' The reader is opened on the shared connection and is closed as soon as the single
            ' row is read, before the device call.
            Dim dr As SqlDataReader = cmd.ExecuteReader
            Dim Vystavil As String = ""
            If dr.Read Then
                ' Appending "" turns a DBNull column into an empty string before Trim, so a
                ' missing user from the left join yields "" instead of an error.
                InterniCisloDokladu = Trim(dr.Item("Cislo") & "")
                Vystavil = Trim(dr.Item("Uzivatel") & "")
            End If
            Core.NETCore.Database.Close(dr, cmd)
            Dim DokladData As New FiskalniModuly.ObsahPokladnaVkladVyber_FT4000(IDDoklad, InterniCisloDokladu, CastkaHotovost, CastkaPlatebniKarta, CastkaStravenky, CastkaSeky, CastkaPL6, CastkaPL7, CastkaPL8, CastkaPL9, CastkaPL10, Vystavil, Ucel)
            Return Core.hardware.FT4000Control.PrintVklad(DokladData, False)
        End Function

        ''' <summary>
        ''' Identical to PrintVkladOnFiskal_FT4000 in lookup and content object; only the final call
        ''' differs, going to PrintVyber.
        ''' </summary>
        Public Shared Function PrintVyberOnFiskal_FT4000(ByVal IDDoklad As Integer, ByVal CastkaHotovost As Double, ByVal CastkaPlatebniKarta As Double, ByVal CastkaStravenky As Double, ByVal CastkaSeky As Double, ByVal CastkaPL6 As Double, ByVal CastkaPL7 As Double, ByVal CastkaPL8 As Double, ByVal CastkaPL9 As Double, ByVal CastkaPL10 As Double, ByVal Ucel As String) As Core.hardware.FT4000Control.FiskalDataProcessedResult
            Dim InterniCisloDokladu As String = ""
            Dim cmd As New SqlCommand("" _
            & " select Cislo,Uzivatel from DOKLADY_PrijmoveDoklady " _
            & " left join v_UZIVATELE_Jmeno on DOKLADY_PrijmoveDoklady.ID_Uzivatel = v_UZIVATELE_Jmeno.id " _
            & " WHERE DOKLADY_PrijmoveDoklady.ID = " & IDDoklad, Core.NETCore.Database.Connection)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            Dim Vystavil As String = ""
            If dr.Read Then
                InterniCisloDokladu = Trim(dr.Item("Cislo") & "")
                Vystavil = Trim(dr.Item("Uzivatel") & "")
            End If
            Core.NETCore.Database.Close(dr, cmd)
            Dim DokladData As New FiskalniModuly.ObsahPokladnaVkladVyber_FT4000(IDDoklad, InterniCisloDokladu, CastkaHotovost, CastkaPlatebniKarta, CastkaStravenky, CastkaSeky, CastkaPL6, CastkaPL7, CastkaPL8, CastkaPL9, CastkaPL10, Vystavil, Ucel)
            Return Core.hardware.FT4000Control.PrintVyber(DokladData, False)
        End Function

        ''' <summary>
        ''' Builds a payment-info record in two stages. The ID, amount and purpose come from the
        ''' arguments; document numbers, currency code, issuer and customer address come from one
        ''' database row.
        ''' </summary>
        Public Shared Function PrintUhradaOnFiskal_FT4000(ByVal IDDoklad As Integer, ByVal Castka As Double, ByVal Ucel As String) As Core.hardware.FT4000Control.FiskalDataProcessedResult

            Dim UhradaData As FiskalniModuly.ObsahPokladnaUhrada_FT4000._UhradaInfo
            UhradaData.UhradaID = IDDoklad
            UhradaData.Castka = Castka
            UhradaData.UcelUhrady = Ucel

            ' Every join is a left join, so the row is still returned when the user, contact or
            ' linked document is absent. Those columns then arrive as DBNull and become empty
            ' strings below.
            Dim cmd As New SqlCommand("" _
            & " select DOKLADY_PrijmoveDoklady.Cislo as CisloDokladu, " _
            & " DOKLADY.Cislo_Dokladu as CisloDokladuDod, " _
            & " DOKLADY_PrijmoveDoklady.ID_Mena as IDMena, " _
            & " v_UZIVATELE_Jmeno.Uzivatel as Vystavil, " _
            & " v_KONTAKTY_Nazev.Nazev as ODB_Nazev, " _
            & " v_KONTAKTY_Nazev.ADR_Ulice as ODB_Ulice, " _
            & " v_KONTAKTY_Nazev.ADR_Mesto as ODB_Mesto , " _
            & " v_KONTAKTY_Nazev.ADR_PSC as ODB_PSC " _
            & " from DOKLADY_PrijmoveDoklady " _
            & " left join v_UZIVATELE_Jmeno on DOKLADY_PrijmoveDoklady.ID_Uzivatel = v_UZIVATELE_Jmeno.id " _
            & " left join v_KONTAKTY_Nazev on DOKLADY_PrijmoveDoklady.ID_Kontakt = v_KONTAKTY_Nazev.ID " _
            & " left join DOKLADY on DOKLADY_PrijmoveDoklady.ID_Doklad = DOKLADY.ID " _
            & "  WHERE DOKLADY_PrijmoveDoklady.ID = " & IDDoklad, Core.NETCore.Database.Connection)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' With no matching row, only the three argument-filled fields are set, and the record
            ' is still printed.
            If dr.Read Then
                UhradaData.InterniCisloDokladu = Trim(dr.Item("CisloDokladu") & "")
                UhradaData.CisloDokladuDodavatele = Trim(dr.Item("CisloDokladuDod") & "")
                ' Val on the text form gives 0 for a null currency ID, so Currency(0) is queried
                ' then. For example, IDMena 3 becomes "3", then 3.0, then 3, and that currency's
                ' Zkratka is stored.
                UhradaData.MenaDokladu = Core.NETCore.WorldRegions.Currency.Currency(CInt(Val(dr("IDMena") & ""))).Zkratka
                UhradaData.Vystavil = Trim(dr.Item("Vystavil") & "")

                UhradaData.Odberatel.Nazev = Trim(dr.Item("ODB_Nazev") & "")
                UhradaData.Odberatel.Ulice = Trim(dr.Item("ODB_Ulice") & "")
                UhradaData.Odberatel.Mesto = Trim(dr.Item("ODB_Mesto") & "")
                UhradaData.Odberatel.PSC = Trim(dr.Item("ODB_PSC") & "")
            End If
            Core.NETCore.Database.Close(dr, cmd)
            Dim DokladData As New FiskalniModuly.ObsahPokladnaUhrada_FT4000(UhradaData)
            Return Core.hardware.FT4000Control.PrintUhrada(DokladData, False)
        End Function

        ''' <summary>
        ''' Reprints an earlier fiscal transaction, identified by its print date and order number.
        ''' The stream type decides which table holds them. If the type is none of the three cases
        ''' or no row exists, the call still goes out with Date Nothing and index -1.
        ''' </summary>
        Public Shared Function PrintKopieOnFiskal_FT4000(ByVal IDDoklad As Integer, ByVal TypDokladu As Core.hardware.FT4000Control.TypDatovehoStreamu) As Core.hardware.FT4000Control.FiskalDataProcessedResult
            Dim TransactionDate As Date = Nothing
            Dim TransactionIndex As Integer = -1

            Select Case TypDokladu
                ' Receipt copies read from DOKLADY; both cash-movement and payment copies read the
                ' same columns from DOKLADY_PrijmoveDoklady.
                Case Core.hardware.FT4000Control.TypDatovehoStreamu.KopieBlocek
                    Dim cmd As SqlCommand = New SqlCommand("SELECT FiskalPrintDate ,FiskalPrintOrder FROM DOKLADY WHERE ID=" & IDDoklad, Core.NETCore.Database.Connection)
                    Dim dr As SqlDataReader = cmd.ExecuteReader
                    ' Try/Finally closes the reader and command even when a conversion in the read
                    ' throws.
                    Try
                        If dr.Read Then
                            TransactionDate = CDate(dr.Item("FiskalPrintDate"))
                            ' A null order becomes "", which Val turns into 0. A stored 12 gives
                            ' index 12.
                            TransactionIndex = CInt(Val(dr.Item("FiskalPrintOrder") & ""))
                        End If
                    Finally
                        Core.NETCore.Database.Close(dr, cmd)
                    End Try
                Case Core.hardware.FT4000Control.TypDatovehoStreamu.KopieVkladVyber
                    Dim cmd2 As SqlCommand = New SqlCommand("SELECT FiskalPrintDate ,FiskalPrintOrder FROM DOKLADY_PrijmoveDoklady WHERE ID=" & IDDoklad, Core.NETCore.Database.Connection)
                    Dim dr2 As SqlDataReader = cmd2.ExecuteReader
                    Try
                        If dr2.Read Then
                            TransactionDate = CDate(dr2.Item("FiskalPrintDate"))
                            TransactionIndex = CInt(Val(dr2.Item("FiskalPrintOrder") & ""))
                        End If
                    Finally
                        Core.NETCore.Database.Close(dr2, cmd2)
                    End Try
                Case Core.hardware.FT4000Control.TypDatovehoStreamu.KopieUhrada
                    Dim cmd3 As SqlCommand = New SqlCommand("SELECT FiskalPrintDate ,FiskalPrintOrder FROM DOKLADY_PrijmoveDoklady WHERE ID=" & IDDoklad, Core.NETCore.Database.Connection)
                    Dim dr3 As SqlDataReader = cmd3.ExecuteReader
                    Try
                        If dr3.Read Then
                            TransactionDate = CDate(dr3.Item("FiskalPrintDate"))
                            TransactionIndex = CInt(Val(dr3.Item("FiskalPrintOrder") & ""))
                        End If
                    Finally
                        Core.NETCore.Database.Close(dr3, cmd3)
                    End Try
            End Select
            Return Core.hardware.FT4000Control.PrintKopie(TransactionDate, TransactionIndex, TypDokladu)
        End Function

        ''' <summary>
        ''' Tisk paragonu na fiskální tiskárnu.
        ''' </summary>
        ''' <param name="IDDoklad"></param>
        ''' <param name="ShowProgress"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function PrintParagonOnFiskal_FT4000(ByVal IDDoklad As Integer, ByVal ShowProgress As Boolean, ByVal FillHeader As Boolean, ByVal PrintNazev2 As Boolean) As Core.hardware.FT4000Control.FiskalDataProcessedResult
            ' The receipt content comes from GetParagonObsah_FT4000 with False in the second and
            ' fifth positions. ShowProgress is passed both to the builder and to the printer call.
            Return Core.hardware.FT4000Control.PrintParagon(GetParagonObsah_FT4000(IDDoklad, False, ShowProgress, FillHeader, False, PrintNazev2), ShowProgress)
        End Function

        Public Shared Function PrintParagonStornoOnFiskal_FT4000(ByVal IDDoklad As Integer, ByVal ShowProgress As Boolean, ByVal FillHeader As Boolean, ByVal PrintNazev2 As Boolean) As Core.hardware.FT4000Control.FiskalDataProcessedResult
            ' The content is built exactly as for a normal receipt; only the device call,
            ' PrintParagonStorno, makes this a cancellation.
            Return Core.hardware.FT4000Control.PrintParagonStorno(GetParagonObsah_FT4000(IDDoklad, False, ShowProgress, FillHeader, False, PrintNazev2), ShowProgress)
        End Function

        Public Shared Sub PreviewParagonOnFiskal_FM520(ByVal IDDoklad As Integer, ByVal FillHeader As Boolean, ByVal PrintNazev2 As Boolean)
            ' The FM520 content is converted to preview data and shown in Fiskal_Nahled.
            ' ShowDialog blocks until the user closes the window.
            Dim obj As Fiskal_Nahled = New Fiskal_Nahled(Core.hardware.FM520Control.ParagonPreview(GetParagonObsah_FM520(IDDoklad, False, False, FillHeader, False, PrintNazev2)))
            obj.ShowDialog()
        End Sub

        Public Shared Sub PreviewParagonKopieOnFiskal_FM520(ByVal IDDoklad As Integer, ByVal FillHeader As Boolean, ByVal PrintNazev2 As Boolean)
            ' Same content as the plain preview; only the preview function used for the copy
            ' differs.
            Dim obj As Fiskal_Nahled = New Fiskal_Nahled(Core.hardware.FM520Control.ParagonKopiePreview(GetParagonObsah_FM520(IDDoklad, False, False, FillHeader, False, PrintNazev2)))
            obj.ShowDialog()
        End Sub

        Public Shared Sub PreviewParagonStornoOnFiskal_FM520(ByVal IDDoklad As Integer, ByVal FillHeader As Boolean, ByVal IsStornoDoklad As Boolean, ByVal PrintNazev2 As Boolean)
            ' Unlike the other two previews, this one passes True as the second builder argument
            ' and forwards IsStornoDoklad in the fifth position.
            Dim obj As Fiskal_Nahled = New Fiskal_Nahled(Core.hardware.FM520Control.ParagonStornoPreview(GetParagonObsah_FM520(IDDoklad, True, False, FillHeader, IsStornoDoklad, PrintNazev2)))
            obj.ShowDialog()
        End Sub

        ''' <summary>
        ''' Takes already-built content, unlike the FT4000 methods, which build it from an ID. The
        ''' serial port settings are loaded from storage on every call. Progress goes to 50 after
        ''' the settings load and to 100 once the port is open. If the port is not open, the result
        ''' is NelzeOtevritSeriovyPort.
        ''' </summary>
        Public Shared Function PrintParagonOnFiskal_FM520(ByVal paragon As FiskalniModuly.ObsahDokladu_FM520, ByVal ShowProgress As Boolean) As Core.hardware.FM520Control.NavratovyStav
            Dim tpSer As Core.hardware.FM520_SerialPortSettings.SerialPortSettings = Core.hardware.FM520_SerialPortSettings.LoadSerPortSettings
            If ShowProgress Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 50
            Dim ctrlObj As Core.hardware.FM520Control = New Core.hardware.FM520Control(tpSer.Port, tpSer.Baud, tpSer.DataBits, tpSer.StopBits, tpSer.Parity, tpSer.HandShake, tpSer.TimeOutInterval)
            If ctrlObj.IsOpen Then
                If ShowProgress Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 100
                ' The result is returned by assigning to the function name, so execution continues
                ' to the Close call below before the method exits.
                PrintParagonOnFiskal_FM520 = ctrlObj.PrintParagon(paragon, ShowProgress)
            Else
                PrintParagonOnFiskal_FM520 = Core.hardware.FM520Control.NavratovyStav.NelzeOtevritSeriovyPort
            End If
            ' Close runs after both branches, releasing the serial port for the next call whether
            ' or not printing took place.
            ctrlObj.Close()
            ctrlObj = Nothing
        End Function

        ''' <summary>
        ''' Follows the same open, print and close pattern, but the ShowProgress flag only drives
        ''' the progress bar here; PrintParagonKopie does not receive it.
        ''' </summary>
        Public Shared Function PrintParagonKopieOnFiskal_FM520(ByVal paragon As FiskalniModuly.ObsahDokladu_FM520, ByVal ShowProgress As Boolean) As Core.hardware.FM520Control.NavratovyStav
            Dim tpSer As Core.hardware.FM520_SerialPortSettings.SerialPortSettings = Core.hardware.FM520_SerialPortSettings.LoadSerPortSettings
            If ShowProgress Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 50
            Dim ctrlObj As Core.hardware.FM520Control = New Core.hardware.FM520Control(tpSer.Port, tpSer.Baud, tpSer.DataBits, tpSer.StopBits, tpSer.Parity, tpSer.HandShake, tpSer.TimeOutInterval)
            If ctrlObj.IsOpen Then
                If ShowProgress Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 100
                PrintParagonKopieOnFiskal_FM520 = ctrlObj.PrintParagonKopie(paragon)
            Else
                PrintParagonKopieOnFiskal_FM520 = Core.hardware.FM520Control.NavratovyStav.NelzeOtevritSeriovyPort
            End If
            ctrlObj.Close()
            ctrlObj = Nothing
        End Function

        ''' <summary>
        ''' Follows the same serial-port pattern as the plain receipt, additionally forwarding
        ''' IsStornoDoklad to the device's PrintParagonStorno.
        ''' </summary>
        Public Shared Function PrintParagonStornoOnFiskal_FM520(ByVal paragon As FiskalniModuly.ObsahDokladu_FM520, ByVal ShowProgress As Boolean, ByVal IsStornoDoklad As Boolean) As Core.hardware.FM520Control.NavratovyStav
            Dim tpSer As Core.hardware.FM520_SerialPortSettings.SerialPortSettings = Core.hardware.FM520_SerialPortSettings.LoadSerPortSettings
            If ShowProgress Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 50
            Dim ctrlObj As Core.hardware.FM520Control = New Core.hardware.FM520Control(tpSer.Port, tpSer.Baud, tpSer.DataBits, tpSer.StopBits, tpSer.Parity, tpSer.HandShake, tpSer.TimeOutInterval)
            If ctrlObj.IsOpen Then
                If ShowProgress Then Core.NETCore.UserInterface.UI.Multitask.TaskProgressValue("2") = 100
                ' The device receives the progress flag and the cancellation kind together with
                ' the content.
                PrintParagonStornoOnFiskal_FM520 = ctrlObj.PrintParagonStorno(paragon, ShowProgress, IsStornoDoklad)
            Else
                PrintParagonStornoOnFiskal_FM520 = Core.hardware.FM520Control.NavratovyStav.NelzeOtevritSeriovyPort
            End If
            ctrlObj.Close()
            ctrlObj = Nothing
        End Function

#End Region

    End Class

End Namespace
