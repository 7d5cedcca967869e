' Fills a settings dialog from the AFSetting value given to the constructor: the document kind
' combo, two checkboxes, a pair of option buttons for how documents are issued, and the printer
' list. The passed value is kept in iAFs and returned through the read-only AFs property.
Imports System.Windows.Forms

Public Class frmFakturace_Automaticka_Volby
    Public Structure AFSetting
        Public DruhDokladu As Doklady.Enums.Druhy
        Public PouzitVlastniTiskarnu As Boolean
        Public VlastniTiskarna As String
        Public ZpusobVystaveniDokladu As TypAutomatickeFakturace
        Public TisknoutAlonze As Boolean
    End Structure

    Public Enum TypAutomatickeFakturace
        SouhrnnyDoklad = 1
        JednotlivyDoklad
    End Enum

    Private iAFs As NETCore.Doklady.Vydane.Fakturace.AFSetting
    Public ReadOnly Property AFs() As NETCore.Doklady.Vydane.Fakturace.AFSetting
        Get
            Return iAFs
        End Get
    End Property

    Public Sub New(ByVal AFs As NETCore.Doklady.Vydane.Fakturace.AFSetting)

        InitializeComponent()

        iAFs = AFs

        ' Each item pairs an enum value with a caption looked up by localization key.
        Me.CboDruhDokladu.Items.Add(Doklady.Enums.Druhy.Faktura, Translator.LocalizedStringByKey("<LS:2507#>"))
        Me.CboDruhDokladu.Items.Add(Doklady.Enums.Druhy.Paragon, Translator.LocalizedStringByKey("<LS:2508#>"))

        ' Indexes 0 and 1 follow the order of the two Items.Add calls above; any other DruhDokladu
        ' falls back to index 0, Faktura.
        Select Case AFs.DruhDokladu
            Case Doklady.Enums.Druhy.Faktura
                Me.CboDruhDokladu.SelectedIndex = 0
            Case Doklady.Enums.Druhy.Paragon
                Me.CboDruhDokladu.SelectedIndex = 1
            Case Else
                Me.CboDruhDokladu.SelectedIndex = 0
        End Select

        Me.chkZvolitTiskarnu.Checked = AFs.PouzitVlastniTiskarnu
        Me.ChkAlonze.Checked = AFs.TisknoutAlonze

        ' With no Case Else, a value matching neither case leaves both option buttons as the
        ' designer set them.
        Select Case AFs.ZpusobVystaveniDokladu
            Case NETCore.Doklady.Vydane.Fakturace.TypAutomatickeFakturace.SouhrnnyDoklad
                Me.optHromadnyDoklad.Checked = True
            Case NETCore.Doklady.Vydane.Fakturace.TypAutomatickeFakturace.JednotlivyDoklad
                Me.optSamostatneDoklady.Checked = True
        End Select

        Dim VychoziTiskopis As Integer = Doklady.Setting.VychoziTiskopis(Doklady.Enums.VychoziTiskopisy.TuzemskaFaktura)
        Call Printing.UI.GetList_Printers(Me.cboTiskarna, "", Enums.PrinterUseTCPServer.uDefault)
    End Sub

End Class
