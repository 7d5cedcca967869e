' A Windows Forms dialog that scans pages from a WIA device and appends each one, compressed, to a
' PDF built in memory. It then stores that PDF through the file system object, either in a folder
' or attached to a document. Which constructor is used decides the target, and the other ID stays
' -1. Each BtnStart click scans one page, and the first page of a batch creates a fresh iTextSharp
' Document and writer over a new MemoryStream. BtnStopSave finalizes and inserts the stream, then
' resets the page counter. Every step raises the private StateChange event, whose handler enables
' or disables the buttons and combos.
Imports WiaScan.WiaScancl
Imports System
Imports System.Windows.Forms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports Priore.Controls

Public Class GetScan
    Enum drivertype As Integer
        Wia = 1
        Twain = 2
    End Enum
    ''' <summary>
    ''' Each value raised through StateChange selects one enable pattern in GetScan_StateChange, and
    ''' iState keeps the last value set.
    ''' </summary>
    Private Enum CurrentState As Integer
        Nic = -1
        SkenovaniZahajeno = 1
        SkenovaniDokonceno = 2
        UkladaniSouboru = 3
        SouborUlozen = 4
    End Enum

    ''' <summary>
    ''' A value of -1 means no target; SaveToFile only inserts when an ID is greater than zero.
    ''' </summary>
    Private iIDFolder As Integer = -1
    Private iIDDokument As Integer = -1
    Private iIDTypDokumentu As Core.IO.Files.Enums.AttachDocType = IO.Files.Enums.AttachDocType.vsechny_
    Private WithEvents FileSystem As New IO.Files.File
    Private iState As CurrentState = CurrentState.Nic
    ''' <summary>
    ''' Zero tells ScanPage to start a new PDF document before adding the next page.
    ''' </summary>
    Private iScannedPages As Integer = 0
    Private Event StateChange(ByVal IDState As CurrentState)

    ''' <summary>
    ''' Folder-target constructor; if any step throws, the error text is shown in a message box and
    ''' the remaining steps are skipped.
    ''' </summary>
    Sub New(ByVal IDFolder As Integer)
        MyBase.New()
        Try
            Me.InitializeComponent()
            Me.iIDFolder = IDFolder
            Me.iIDDokument = -1
            Me.iIDTypDokumentu = IO.Files.Enums.AttachDocType.vsechny_

            Me.LblText.Text = Translator.LocalizedStringByKey("<LS:223#>") & IO.Folders.UI.GetFolderName(Me.iIDFolder) & "."
            Me.LblText.Text = Me.LblText.Text & Translator.LocalizedStringByKey("<LS:224#>")
            Me.LblSlozka.Text = IO.Folders.UI.GetFolderFullPath(Me.iIDFolder)
            Me.GenerateNewFileName()
            Me.Init()
            Me.Text = Translator.LocalizedStringByKey("<LS:225#>") & Me.LblSlozka.Text & ")"
            ' Raising Nic applies the idle enable pattern, so the dialog opens with only start and
            ' close available.
            RaiseEvent StateChange(CurrentState.Nic)
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Document-target constructor; unlike the folder constructor it has no Try, so exceptions
    ''' reach the caller.
    ''' </summary>
    Sub New(ByVal IDDokument As Integer, ByVal Typ As IO.Files.Enums.AttachDocType)
        MyBase.New()
        Me.InitializeComponent()
        Me.iIDFolder = -1
        Me.iIDDokument = IDDokument
        Me.iIDTypDokumentu = Typ

        Me.LblText.Text = Translator.LocalizedStringByKey("<LS:226#>")
        Me.LblSlozka.Text = Translator.LocalizedStringByKey("<LS:227#>")
        Me.GenerateNewFileName()
        Me.Init()
        Me.Text = Translator.LocalizedStringByKey("<LS:225#>") & Me.LblSlozka.Text & ")"
        RaiseEvent StateChange(CurrentState.Nic)
    End Sub

    Private Sub Nacist()

    End Sub

    Private Sub BtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click
        'Kontrola, jestli je vybran nejaky skener
        If Me.CboScanner.SelectedIndex = 0 Then
            MsgBox(Translator.LocalizedStringByKey("<LS:228#>"), MsgBoxStyle.Information)
        Else
            Me.iState = CurrentState.SkenovaniZahajeno
            RaiseEvent StateChange(CurrentState.SkenovaniZahajeno)

            If Me.ScanPage Then
                Me.iState = CurrentState.SkenovaniDokonceno
                RaiseEvent StateChange(CurrentState.SkenovaniDokonceno)
                Me.iScannedPages = Me.iScannedPages + 1
                Me.LblStranky.Text = Me.iScannedPages
            Else
                If Me.iScannedPages > 0 Then
                    Me.iState = CurrentState.SkenovaniDokonceno
                    RaiseEvent StateChange(CurrentState.SkenovaniDokonceno)
                    Me.LblStranky.Text = Me.iScannedPages
                Else
                    Me.iState = CurrentState.Nic
                    RaiseEvent StateChange(CurrentState.Nic)
                    Me.LblStranky.Text = Me.iScannedPages
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' SaveToFile must run before the counter reset, because resetting to 0 makes the next ScanPage
    ''' replace document, writer and nms.
    ''' </summary>
    Private Sub BtnStopSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStopSave.Click
        Me.iState = CurrentState.UkladaniSouboru
        RaiseEvent StateChange(CurrentState.UkladaniSouboru)

        Me.SaveToFile()

        Me.iState = CurrentState.SouborUlozen
        RaiseEvent StateChange(CurrentState.SouborUlozen)

        Me.GenerateNewFileName()
        Me.iState = CurrentState.Nic
        RaiseEvent StateChange(CurrentState.Nic)
        Me.iScannedPages = 0
        Me.LblStranky.Text = Me.iScannedPages
    End Sub

    ''' <summary>
    ''' Any pages not yet saved are discarded, and the dialog still reports OK.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.CancelScan()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub GetScan_StateChange(ByVal IDState As CurrentState) Handles Me.StateChange
        Select Case IDState
            'Prazdne
            Case CurrentState.Nic
                Me.BtnStart.Enabled = True

                Me.BtnStopSave.Enabled = False
                Me.BtnClose.Enabled = True

                Me.CboBarvy.Enabled = True
                Me.CboRozliseni.Enabled = True
                Me.CboScanner.Enabled = True

                Me.LblStav.Text = Translator.LocalizedStringByKey("<LS:229#>")

                'Zahajeni skenovani
            Case CurrentState.SkenovaniZahajeno
                Me.BtnStart.Enabled = False

                Me.BtnStopSave.Enabled = False
                Me.BtnClose.Enabled = False

                Me.CboBarvy.Enabled = False
                Me.CboRozliseni.Enabled = False
                Me.CboScanner.Enabled = False

                Me.LblStav.Text = Translator.LocalizedStringByKey("<LS:230#>")

                'Skenovani dokonceno
            Case CurrentState.SkenovaniDokonceno
                Me.BtnStart.Enabled = True

                Me.BtnStopSave.Enabled = True
                Me.BtnClose.Enabled = True

                Me.CboBarvy.Enabled = True
                Me.CboRozliseni.Enabled = True
                Me.CboScanner.Enabled = False

                Me.LblStav.Text = Translator.LocalizedStringByKey("<LS:231#>")

                'Zahájení ukládání souboru
            Case CurrentState.UkladaniSouboru
                Me.BtnStart.Enabled = False

                Me.BtnStopSave.Enabled = False
                Me.BtnClose.Enabled = False

                Me.CboBarvy.Enabled = False
                Me.CboRozliseni.Enabled = False
                Me.CboScanner.Enabled = False

                Me.LblStav.Text = Translator.LocalizedStringByKey("<LS:232#>")

                'Soubor ulozen
            Case CurrentState.SouborUlozen
                Me.BtnStart.Enabled = False

                Me.BtnStopSave.Enabled = False
                Me.BtnClose.Enabled = False

                Me.CboBarvy.Enabled = True
                Me.CboRozliseni.Enabled = True
                Me.CboScanner.Enabled = True

                Me.LblStav.Text = Translator.LocalizedStringByKey("<LS:233#>")

        End Select
        ' The handler runs on the UI thread before the blocking scan or save continues, so
        ' DoEvents lets the changed controls and status text repaint first.
        Application.DoEvents()
    End Sub

    Private Sub GenerateNewFileName()
        ' The default name is a localized prefix followed by the current time, formatted
        ' day_month_year_hourminutesecond.
        Me.TxtSoubor.Text = Translator.LocalizedStringByKey("<LS:238#>") & Format(Now, "dd_MM_yyyy_HHmmss")
    End Sub

    ''' <summary>
    ''' These fields are shared by ScanPage, CancelScan and SaveToFile, and they are recreated for
    ''' each new batch.
    ''' </summary>
    Dim document As New iTextSharp.text.Document
    Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
    Dim twainDevice As Priore.Controls.Twain
    Dim nms As MemoryStream
    Private Function ScanPage() As Boolean
        If Me.iScannedPages = 0 Then
            ' Any exception while creating the PDF is swallowed, so scanning proceeds with
            ' whatever document the fields already hold.
            Try
                Dim ss As MemoryStream = New MemoryStream
                document = New iTextSharp.text.Document
                nms = New MemoryStream
                Dim A4 As iTextSharp.text.Rectangle = PageSize.A4
                writer = iTextSharp.text.pdf.PdfWriter.GetInstance(document, nms)
                document.SetPageSize(A4)
                document.Open()
            Catch
            End Try
        End If

        Dim result As WiaScan.WiaScancl.ScanImageRT
        ' The selected combo items supply the device ID, the resolution and the color mode,
        ' converted with CStr, CInt and CType.
        result = WiaScan.WiaScancl.ScanImageviaWIA(CStr(CboScanner.SelectedItem.DataValue), CInt(CboRozliseni.SelectedItem.DataValue), CType(CInt(CboBarvy.SelectedItem.DataValue), WiaScan.colormode))

        ' Using disposes the scanned bitmap on both the success and failure branches.
        Using img As System.Drawing.Bitmap = result.img

            If result.success Then
                ' The bitmap is re-encoded with a compression setting of 75 before being added as
                ' a page; the compressed copy is disposed right after.
                Using img_compressed As System.Drawing.Image = WiaScan.WiaScancl.ConvertAndCompressBitmap(img, 75)
                    WiaScan.WiaScancl.SaveToPDF(img_compressed, document)
                End Using
                Return True
            Else
                Return False
            End If
        End Using
    End Function

    ''' <summary>
    ''' All three closes share one Try, so the first failure skips the remaining ones silently.
    ''' </summary>
    Private Sub CancelScan()
        Try
            Me.document.Close()
            Me.writer.Close()
            Me.nms.Close()
        Catch
        End Try
    End Sub

    Private Sub SaveToFile()
        ' Closing the document writes the finished PDF into nms, which the insert then reads.
        Me.document.Close()
        ' The folder check comes first; each constructor sets only one ID positive, and if neither
        ' is positive nothing is stored.
        If Me.iIDFolder > 0 Then
            Me.FileSystem.Insert(Me.nms, Me.TxtSoubor.Text, ".pdf", Me.iIDFolder, False)
        ElseIf Me.iIDDokument > 0 Then
            Me.FileSystem.Insert(Me.nms, Me.TxtSoubor.Text, ".pdf", -1, Me.iIDTypDokumentu, Me.iIDDokument)
        End If
        Me.writer.Close()
    End Sub
End Class
