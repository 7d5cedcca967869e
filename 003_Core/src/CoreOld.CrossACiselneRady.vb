' Partial CoreOld members for three jobs: reading property names and OEM pictures through ADO
' recordsets, small numeric and colour conversions, and resetting or previewing document numbering
' series held in GLOBAL_CiselneRady. Picture loading and saving pass blob bytes through the
' class-level TheBytes buffer and temporary files opened with fixed VB file numbers, so these
' calls must not overlap. Saving a picture is two-phase: one pass writes the row's metadata and
' reads back its ID, and a second pass reopens that row by ID and appends the file bytes. The
' series preview first looks for a series valid now for the current centre, then falls back to
' centre -1, and asks the user to choose when several match.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports ADODB
Imports System.Linq
Imports System.ComponentModel
Imports Core.CoreAdoConverter
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinEditors
Imports System.Windows.Forms
Imports System.Security.Permissions
Imports Core.NETCore.Tisknutif
Imports Core.CustomForms
Partial Public Class CoreOld


#Region "CROSS MODULE WORK"


#Region "Vlastnosti RS MODULE WORK"


    ''' <summary>
    ''' Returns the Nazev of the SKLAD_CIS_Vlastnosti row with this ID; appending "" turns a null
    ''' into an empty string, and a missing row also gives "".
    ''' </summary>
    Public Function CROSS_Vlastnosti_Nazev(ByVal IDVlastnost As Integer) As String
        Dim rs As New Recordset
        rs.Open("SELECT * from SKLAD_CIS_Vlastnosti where ID=" & IDVlastnost, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then
            CROSS_Vlastnosti_Nazev = rs("Nazev").Value & ""
        Else
            CROSS_Vlastnosti_Nazev = ""
        End If
        rs.Close()
    End Function
    ''' <summary>
    ''' Shows the refine dialog loaded with the number and reads the chosen value from the form's
    ''' Tag once the modal call returns; Val gives 0 when Tag is empty or not numeric. The Tag must
    ''' be read before Dispose.
    ''' </summary>
    Public Function CROSS_UpresnitCislo(ByVal Cislo As String) As Integer
        Dim Frm As New Core.Frm_Upresnit_Cross
        Frm.Nacist(Cislo)
        Frm.ShowDialog()
        CROSS_UpresnitCislo = Val(Frm.Tag & "")
        Frm.Dispose()
    End Function
#End Region
#Region "RS MODULE WORK"
    ''' <summary>
    ''' Returns Nothing when no row matches or any step throws, because the empty Catch swallows
    ''' every error. The blob is written to a file under the startup folder whose name is built from
    ''' the server timestamp plus the stored extension.
    ''' </summary>
    Public Function CROSS_GetObrazek(ByVal ID As Integer) As Image
        Dim Soubor As String
        Dim cImg As Image
        CROSS_GetObrazek = Nothing
        Try
            Dim rs As New Recordset
            rs.Open("Select * from CROSS_Oem_Obrazky where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                strCurrentPicture = Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyhhmmss") & Rnd() \ 1 & "." & Trim(rs("Obrazek_Pripona").Value & "")
                ReDim TheBytes(rs("Obrazek").ActualSize - 1)
                TheBytes = rs("Obrazek").GetChunk(rs("Obrazek").ActualSize)
                Soubor = Application.StartupPath & "\" & strCurrentPicture
                FileOpen(2, Soubor, OpenMode.Binary, OpenAccess.Write)
                FilePut(2, TheBytes)
                FileClose(2)
                ' The file is read fully into a MemoryStream before the image is built, so the
                ' image holds no lock on the file and File.Delete on the next line can remove it.
                cImg = Image.FromStream(New MemoryStream(File.ReadAllBytes(Soubor)))
                File.Delete(Soubor)
                CROSS_GetObrazek = cImg
            End If
            rs.Close()
            rs = Nothing
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Returns True only after the file has been read and its bytes appended to the new row's
    ''' Obrazek column. On an error in that phase it closes file number 1, raises the error, and
    ''' returns the default False. The extension is the last three characters of the path, e.g.
    ''' "C:\img\a.png" gives "png".
    ''' </summary>
    Public Function CROSS_SaveObrazek(ByVal Soubor As String, ByVal IDProdukt As Integer, ByVal Nazev As String, ByVal Popis As String) As Boolean
        Dim Ident As Integer
        Dim rs As New Recordset
        rs.Open("SELECT * from CROSS_Oem_Obrazky where ID=" & NETCore.Database.NewID("CROSS_Oem_Obrazky"), Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs("ID_Oem").Value = IDProdukt
        rs("Obrazek_Nazev").Value = Nazev
        rs("Obrazek_Popis").Value = Popis
        rs("Obrazek_Soubor").Value = Trim(Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyhhmmss" & Rnd() \ 1))
        rs("Obrazek_Pripona").Value = Microsoft.VisualBasic.Right(Soubor, 3)
        rs.Update()

        ' The ID is read back after Update so the second phase can reopen the same row to write
        ' the blob.
        Ident = rs("ID").Value
        rs.Close()

        Dim VSubor As String
        Try
            VSubor = Soubor
            FileOpen(1, VSubor, OpenMode.Binary, OpenAccess.Read)
            ' The buffer is sized to the exact file length, so FileGet fills it with the whole
            ' file in one call.
            ReDim TheBytes(FileLen(VSubor) - 1)
            FileGet(1, TheBytes)
            FileClose(1)
            rs.Open("Select * from CROSS_Oem_Obrazky where ID=" & Ident & "", Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                rs("Obrazek").AppendChunk(TheBytes)
                rs.Update()
            End If
            rs.Close()
            rs = Nothing

            VSubor = ""
            CROSS_SaveObrazek = True
        Catch
            FileClose(1)
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod(), True)
        End Try
    End Function
    ''' <summary>
    ''' True only when the row exists and its Obrazek blob has at least one byte. Value is read
    ''' before the EOF check, so an empty recordset or a null blob throws, and the Catch turns that
    ''' into False.
    ''' </summary>
    Public Function CROSS_ObrazekExist(ByVal ID As Integer) As Boolean
        Try
            Dim rs As New Recordset
            Dim xx() As Byte
            rs.Open("SELECT * from CROSS_Oem_Obrazky where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            xx = rs("Obrazek").Value
            If rs.EOF = False Then
                If xx.Length = 0 Then
                    CROSS_ObrazekExist = False
                Else
                    CROSS_ObrazekExist = True
                End If
            Else
                CROSS_ObrazekExist = False
            End If
            rs.Close()
            rs = Nothing
        Catch
            CROSS_ObrazekExist = False
        End Try
    End Function
    ''' <summary>
    ''' The DELETE is run through Recordset.Open and returns no rows; any error is ignored and
    ''' nothing reports whether a row was removed.
    ''' </summary>
    Public Sub CROSS_DeleteObrazek(ByVal ID As Integer)
        Try
            Dim rs As New Recordset
            rs.Open("DELETE CROSS_Oem_Obrazky where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs = Nothing
        Catch
        End Try
    End Sub

#End Region

#End Region

#Region "PRIDELOVANI NUMERICKE RADY PO OTEVREN DOKLADU"

#Region "Numeric"

    ''' <summary>
    ''' Removes underscores and spaces, turns commas into dots, and lets VB convert the text to
    ''' Double under the current culture. If that conversion throws, it retries with dots turned
    ''' into commas, and if that also fails it returns 0. For example, "1 234,5_" becomes "1234.5",
    ''' which is 1234.5 on a culture whose decimal separator is a dot.
    ''' </summary>
    Public Function NUMERIC_GetFromString(ByVal cNum As String) As Double
        Try
            NUMERIC_GetFromString = Replace(Replace(Replace(cNum, "_", ""), " ", ""), ",", ".")
        Catch
            Try
                NUMERIC_GetFromString = Replace(Replace(Replace(cNum, "_", ""), " ", ""), ".", ",")
            Catch
                NUMERIC_GetFromString = 0.0
            End Try
        End Try
    End Function
    ''' <summary>
    ''' True when CDbl accepts the text under the current culture; the converted value is discarded.
    ''' </summary>
    Public Function NUMERIC_IsNumber(ByVal Num As String) As Boolean
        Try
            Dim a As Double = CDbl(Num)
            NUMERIC_IsNumber = True
        Catch ex As Exception
            NUMERIC_IsNumber = False
        End Try
    End Function
    ''' <summary>
    ''' Only the standard method is handled; any other method returns the structure with its default
    ''' field values. The division is floating-point, so an integer rate is not truncated. Example:
    ''' 1000 at rate 21 gives DPHCastka 210, DPHZaklad 1000 and Celkem 1210.
    ''' </summary>
    Public Shared Function NUMERIC_DPH_Vypocet(ByVal CenaBezDph As Double, ByVal SazbaDPH As Integer, ByVal ZpusobVypoctu As enums_MetodaVypoctuDPH) As structure_DPH
        Select Case ZpusobVypoctu
            Case enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda
                NUMERIC_DPH_Vypocet.DPHCastka = CenaBezDph * (SazbaDPH / 100)
                NUMERIC_DPH_Vypocet.DPHZaklad = (CenaBezDph)
                NUMERIC_DPH_Vypocet.Celkem = (NUMERIC_DPH_Vypocet.DPHCastka + NUMERIC_DPH_Vypocet.DPHZaklad)
        End Select
    End Function
    ''' <summary>
    ''' Builds a format of NumCount zeros, which left-pads with zeros: 42 with 5 gives "00042".
    ''' Longer numbers are not cut, so 123456 with 3 gives "123456".
    ''' </summary>
    Public Shared Function NUMERIC_FormatInt(ByVal Number As Long, ByVal NumCount As Integer) As String
        Dim frm As String = ""
        For i As Integer = 1 To NumCount
            frm = frm & "0"
        Next
        NUMERIC_FormatInt = Format(Number, frm)
    End Function
#End Region

#Region "Colors"
    ''' <summary>
    ''' Expects "R,G,B", e.g. "255,128,0". Val reads the leading number of each part. Fewer than
    ''' three parts or a component outside 0–255 throws, and the result is Black.
    ''' </summary>
    Public Function COLOR_FromRgbString(ByVal RGBColor As String) As System.Drawing.Color
        Try
            Dim xa As Array
            xa = Split(RGBColor, ",")
            Dim R, G, B As Integer
            R = Val(xa(0))
            G = Val(xa(1))
            B = Val(xa(2))
            COLOR_FromRgbString = System.Drawing.Color.FromArgb(R, G, B)
        Catch
            COLOR_FromRgbString = System.Drawing.Color.Black
        End Try
    End Function
    ''' <summary>
    ''' Reads a whole ARGB value as text, as produced by COLOR_ToRgbString; a value that does not
    ''' fit an Integer throws and gives Black.
    ''' </summary>
    Public Function COLOR_FromInt(ByVal RGBColorInt As String) As System.Drawing.Color
        Try
            COLOR_FromInt = System.Drawing.Color.FromArgb(Val(RGBColorInt))
        Catch
            COLOR_FromInt = System.Drawing.Color.Black
        End Try
    End Function
    ''' <summary>
    ''' Returns the signed ARGB integer as text, e.g. "-65536" for opaque red, which COLOR_FromInt
    ''' reads back. It is not the comma form that COLOR_FromRgbString parses.
    ''' </summary>
    Public Function COLOR_ToRgbString(ByVal RGBColor As System.Drawing.Color) As String
        Try
            COLOR_ToRgbString = RGBColor.ToArgb.ToString
        Catch
            COLOR_ToRgbString = "10;10;10"
        End Try
    End Function
    ''' <summary>
    ''' Opaque colours have alpha 255 in the top byte, so their signed ARGB value is negative.
    ''' </summary>
    Public Function COLOR_ToInt(ByVal RGBColor As System.Drawing.Color) As Integer
        Try
            COLOR_ToInt = RGBColor.ToArgb
        Catch
            COLOR_ToInt = 0
        End Try
    End Function

#End Region

#End Region

#Region "CisleneRady + jejich zamykaceni"

#Region "Ciselne rady"


    ''' <summary>
    ''' Finds the numbering series for this document type and the current centre that covers Datum,
    ''' and sets its current counter back to 1. Datum_Od is compared with the end of that day and
    ''' Datum_Do with its start, so a series starting or ending on Datum still matches. When several
    ''' overlap, the descending ID order makes the newest one the row that is reset.
    ''' </summary>
    Public Sub CislenaRada_Reset(ByVal DruhDokladuID As enums_DokladyDruhy, ByVal Datum As Date)
        Try
            Dim rs As New ADODB.Recordset
            Dim lID As Integer = -1
            ' The date is written as yyyyMMdd with the invariant culture, so the SQL literal does
            ' not depend on the machine's regional settings.
            rs.Open("SELECT * from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND        Datum_Od<='" & Datum.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59' AND        Datum_Do>='" & Datum.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 00:00:01' AND        ID_Stredisko=" & Core.CurrentConnection.mdCurrent.IDStredisko & " ORDER BY  ID Desc ", Core.CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                rs("ID_Aktual").Value = 1
                rs.Update()
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:900#>") & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod(), True)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the next document number of the applicable series as text without advancing its
    ''' counter. It returns "N/A" when the user cancels the choice, when no series is found, or on
    ''' any exception. The series is valid by the server's GetDate. It is looked up for the current
    ''' centre first and for centre -1 when none exists there. If neither has one, NovaRada stays
    ''' -1, the final lookup finds no row, and a message is shown.
    ''' </summary>
    Public Shared Function CislenaRada_Docasna(ByVal DruhDokladuID As enums_DokladyDruhy) As String
        Dim OvereniRadySQL As String
        Dim NovaRada As Integer = -1
        Try
            Dim CountRad As Integer = 0

            Dim cmdvr As SqlClient.SqlCommand
            OvereniRadySQL = "SELECT Count(ID) from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND        Datum_Od<=GetDate() AND        Datum_Do>=GetDate() AND        ID_Stredisko=" & Core.CurrentConnection.mdCurrent.IDStredisko
            cmdvr = New SqlClient.SqlCommand(OvereniRadySQL, NETCore.Database.Connection)
            CountRad = Val(cmdvr.ExecuteScalar & "")
            NETCore.Database.Close(cmdvr)

            If CountRad = 1 Then
                OvereniRadySQL = "SELECT ID from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND        Datum_Od<=GetDate() AND        Datum_Do>=GetDate() AND        ID_Stredisko=" & Core.CurrentConnection.mdCurrent.IDStredisko
                cmdvr = New SqlClient.SqlCommand(OvereniRadySQL, NETCore.Database.Connection)
                NovaRada = Val(cmdvr.ExecuteScalar & "")
                NETCore.Database.Close(cmdvr)
            End If
            If CountRad > 1 Then
                Dim selframe As New CustomForms.Vyber_CiselneRady(DruhDokladuID, Core.CurrentConnection.mdCurrent.IDStredisko)
                If selframe.ShowDialog = DialogResult.OK Then
                    ' The ID is taken from the first selected row of the dialog's grid.
                    NovaRada = selframe.Grd.Selected.Rows(0).Cells("ID").Value
                Else
                    MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & Err.Description, MsgBoxStyle.Critical)
                    CislenaRada_Docasna = "N/A"
                    Exit Function
                End If
            ElseIf CountRad = 0 Then
                OvereniRadySQL = "SELECT Count(ID) from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND        Datum_Od<=GetDate() AND        Datum_Do>=GetDate() AND        ID_Stredisko=" & -1
                cmdvr = New SqlClient.SqlCommand(OvereniRadySQL, NETCore.Database.Connection)
                CountRad = Val(cmdvr.ExecuteScalar & "")
                NETCore.Database.Close(cmdvr)
                If CountRad = 1 Then
                    OvereniRadySQL = "SELECT ID from GLOBAL_CiselneRady WHERE  ID_Typ=" & DruhDokladuID & " AND        Datum_Od<=GetDate() AND        Datum_Do>=GetDate() AND        ID_Stredisko=" & -1 & " "
                    cmdvr = New SqlClient.SqlCommand(OvereniRadySQL, NETCore.Database.Connection)
                    NovaRada = Val(cmdvr.ExecuteScalar & "")
                    NETCore.Database.Close(cmdvr)
                End If
                If CountRad > 1 Then
                    Dim selframe As New CustomForms.Vyber_CiselneRady(DruhDokladuID, -1)
                    If selframe.ShowDialog = DialogResult.OK Then
                        NovaRada = selframe.Grd.Selected.Rows(0).Cells("ID").Value
                    Else
                        MsgBox(Translator.LocalizedStringByKey("<LS:901#>") & Err.Description, MsgBoxStyle.Critical)
                        CislenaRada_Docasna = "N/A"
                        Exit Function
                    End If
                ElseIf CountRad = 0 Then
                    NovaRada = -1
                End If
            End If

            ' Reads the chosen series with nolock, so the preview does not wait on writers.
            cmdvr = New SqlClient.SqlCommand("SELECT * from GLOBAL_CiselneRady with (nolock) WHERE  ID=" & NovaRada, NETCore.Database.Connection)
            Dim rsr As SqlClient.SqlDataReader = cmdvr.ExecuteReader
            If rsr.Read Then
                CislenaRada_Docasna = Trim(rsr("Prefix") & "")
                ' The number is prefix + counter padded to NCount digits + suffix. Example: Prefix
                ' "FV", ID_Aktual 7, NCount 4 and Sufix "/YYYY" give "FV0007/YYYY".
                CislenaRada_Docasna = CislenaRada_Docasna & NUMERIC_FormatInt(Val(rsr("ID_Aktual") & ""), Val(rsr("NCount") & ""))
                CislenaRada_Docasna = CislenaRada_Docasna & Trim(rsr("Sufix") & "")
                If Val(rsr("Add_Year") & "") = 1 Then
                    ' When Add_Year is 1, the token is replaced in both upper and lower case with
                    ' the four-digit year from the server clock, not the local one.
                    CislenaRada_Docasna = Replace(CislenaRada_Docasna, "YYYY", Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "yyyy"))
                    CislenaRada_Docasna = Replace(CislenaRada_Docasna, "yyyy", Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "yyyy"))
                End If
            Else
                ' The reader and command are closed before the modal message, because the function
                ' exits here.
                NETCore.Database.Close(rsr, cmdvr)
                MsgBox(Translator.LocalizedStringByKey("<LS:902#>"), MsgBoxStyle.Critical)
                CislenaRada_Docasna = "N/A"
                Exit Function
            End If
            NETCore.Database.Close(rsr, cmdvr)
        Catch
            CislenaRada_Docasna = "N/A"
        End Try
    End Function

#End Region

#End Region

End Class
