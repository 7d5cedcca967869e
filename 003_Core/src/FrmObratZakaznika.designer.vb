<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmObratZakaznika
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PG_Minus_1 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_1 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_2 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_2 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_3 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_3 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_4 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_4 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_5 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_5 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_6 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_6 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_7 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_7 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_8 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_8 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_9 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_9 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_10 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_10 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_11 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_11 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Plus_12 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents PG_Minus_12 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents LblCastka_Minus_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Plus_12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatum_12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka_Minus_12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCelkem As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents nmRok As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FrmObratZakaznika_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents AxCaption2 As Global.Core.DBConnector.AXCaption
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblCelkem = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_4 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_4 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_4 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_5 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_5 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_5 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_6 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_6 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_6 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_7 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_7 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_7 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_8 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_8 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_8 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_9 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_9 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_9 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_10 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_10 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_10 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_11 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_11 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_11 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_12 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_12 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_12 = New Infragistics.Win.Misc.UltraLabel
        Me.PG_Minus_1 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_1 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_2 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_2 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_3 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_3 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_4 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_4 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_5 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_5 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_6 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_6 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_7 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_7 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_8 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_8 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_9 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_9 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_10 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_10 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_11 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_11 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Plus_12 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.PG_Minus_12 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.LblCastka_Minus_1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Minus_2 = New Infragistics.Win.Misc.UltraLabel
        Me.LblDatum_2 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblCastka_Plus_2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.BtnRefresh = New Infragistics.Win.Misc.UltraButton
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.nmRok = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton
        Me.FrmObratZakaznika_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.AxCaption2 = New Core.DBConnector.AXCaption
        Me.Panel1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.nmRok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmObratZakaznika_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LblCelkem)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_3)
        Me.Panel1.Controls.Add(Me.LblDatum_3)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_3)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_4)
        Me.Panel1.Controls.Add(Me.LblDatum_4)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_4)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_5)
        Me.Panel1.Controls.Add(Me.LblDatum_5)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_5)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_6)
        Me.Panel1.Controls.Add(Me.LblDatum_6)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_6)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_7)
        Me.Panel1.Controls.Add(Me.LblDatum_7)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_7)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_8)
        Me.Panel1.Controls.Add(Me.LblDatum_8)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_8)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_9)
        Me.Panel1.Controls.Add(Me.LblDatum_9)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_9)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_10)
        Me.Panel1.Controls.Add(Me.LblDatum_10)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_10)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_11)
        Me.Panel1.Controls.Add(Me.LblDatum_11)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_11)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_12)
        Me.Panel1.Controls.Add(Me.LblDatum_12)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_12)
        Me.Panel1.Controls.Add(Me.PG_Minus_1)
        Me.Panel1.Controls.Add(Me.PG_Plus_1)
        Me.Panel1.Controls.Add(Me.PG_Plus_2)
        Me.Panel1.Controls.Add(Me.PG_Minus_2)
        Me.Panel1.Controls.Add(Me.PG_Plus_3)
        Me.Panel1.Controls.Add(Me.PG_Minus_3)
        Me.Panel1.Controls.Add(Me.PG_Plus_4)
        Me.Panel1.Controls.Add(Me.PG_Minus_4)
        Me.Panel1.Controls.Add(Me.PG_Plus_5)
        Me.Panel1.Controls.Add(Me.PG_Minus_5)
        Me.Panel1.Controls.Add(Me.PG_Plus_6)
        Me.Panel1.Controls.Add(Me.PG_Minus_6)
        Me.Panel1.Controls.Add(Me.PG_Plus_7)
        Me.Panel1.Controls.Add(Me.PG_Minus_7)
        Me.Panel1.Controls.Add(Me.PG_Plus_8)
        Me.Panel1.Controls.Add(Me.PG_Minus_8)
        Me.Panel1.Controls.Add(Me.PG_Plus_9)
        Me.Panel1.Controls.Add(Me.PG_Minus_9)
        Me.Panel1.Controls.Add(Me.PG_Plus_10)
        Me.Panel1.Controls.Add(Me.PG_Minus_10)
        Me.Panel1.Controls.Add(Me.PG_Plus_11)
        Me.Panel1.Controls.Add(Me.PG_Minus_11)
        Me.Panel1.Controls.Add(Me.PG_Plus_12)
        Me.Panel1.Controls.Add(Me.PG_Minus_12)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_1)
        Me.Panel1.Controls.Add(Me.LblDatum_1)
        Me.Panel1.Controls.Add(Me.LblCastka_Minus_2)
        Me.Panel1.Controls.Add(Me.LblDatum_2)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_1)
        Me.Panel1.Controls.Add(Me.LblCastka_Plus_2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(15, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(632, 297)
        Me.Panel1.TabIndex = 60
        '
        'LblCelkem
        '
        Me.LblCelkem.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance1.TextHAlignAsString = "Right"
        Me.LblCelkem.Appearance = Appearance1
        Me.LblCelkem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblCelkem.ForeColor = System.Drawing.Color.Crimson
        Me.LblCelkem.Location = New System.Drawing.Point(468, 247)
        Me.LblCelkem.Name = "LblCelkem"
        Me.LblCelkem.Size = New System.Drawing.Size(142, 22)
        Me.LblCelkem.TabIndex = 65
        Me.LblCelkem.Text = "---"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance2.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance2
        Me.Label3.Location = New System.Drawing.Point(24, 247)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(442, 22)
        Me.Label3.TabIndex = 64
        Me.Label3.Tag = "<LS:3007#>"
        Me.Label3.Text = "Celkem za posledních 12 měsíců :"
        '
        'LblCastka_Plus_3
        '
        Me.LblCastka_Plus_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance3.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_3.Appearance = Appearance3
        Me.LblCastka_Plus_3.Location = New System.Drawing.Point(511, 63)
        Me.LblCastka_Plus_3.Name = "LblCastka_Plus_3"
        Me.LblCastka_Plus_3.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_3.TabIndex = 32
        Me.LblCastka_Plus_3.Text = "---"
        '
        'LblDatum_3
        '
        Me.LblDatum_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance4.TextHAlignAsString = "Right"
        Me.LblDatum_3.Appearance = Appearance4
        Me.LblDatum_3.Location = New System.Drawing.Point(24, 63)
        Me.LblDatum_3.Name = "LblDatum_3"
        Me.LblDatum_3.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_3.TabIndex = 31
        Me.LblDatum_3.Text = "---"
        '
        'LblCastka_Minus_3
        '
        Me.LblCastka_Minus_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance5.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_3.Appearance = Appearance5
        Me.LblCastka_Minus_3.Location = New System.Drawing.Point(125, 63)
        Me.LblCastka_Minus_3.Name = "LblCastka_Minus_3"
        Me.LblCastka_Minus_3.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_3.TabIndex = 30
        Me.LblCastka_Minus_3.Text = "---"
        '
        'LblCastka_Plus_4
        '
        Me.LblCastka_Plus_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance6.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_4.Appearance = Appearance6
        Me.LblCastka_Plus_4.Location = New System.Drawing.Point(511, 81)
        Me.LblCastka_Plus_4.Name = "LblCastka_Plus_4"
        Me.LblCastka_Plus_4.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_4.TabIndex = 35
        Me.LblCastka_Plus_4.Text = "---"
        '
        'LblDatum_4
        '
        Me.LblDatum_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance7.TextHAlignAsString = "Right"
        Me.LblDatum_4.Appearance = Appearance7
        Me.LblDatum_4.Location = New System.Drawing.Point(24, 81)
        Me.LblDatum_4.Name = "LblDatum_4"
        Me.LblDatum_4.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_4.TabIndex = 34
        Me.LblDatum_4.Text = "---"
        '
        'LblCastka_Minus_4
        '
        Me.LblCastka_Minus_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance8.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_4.Appearance = Appearance8
        Me.LblCastka_Minus_4.Location = New System.Drawing.Point(125, 81)
        Me.LblCastka_Minus_4.Name = "LblCastka_Minus_4"
        Me.LblCastka_Minus_4.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_4.TabIndex = 33
        Me.LblCastka_Minus_4.Text = "---"
        '
        'LblCastka_Plus_5
        '
        Me.LblCastka_Plus_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance9.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_5.Appearance = Appearance9
        Me.LblCastka_Plus_5.Location = New System.Drawing.Point(511, 99)
        Me.LblCastka_Plus_5.Name = "LblCastka_Plus_5"
        Me.LblCastka_Plus_5.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_5.TabIndex = 38
        Me.LblCastka_Plus_5.Text = "---"
        '
        'LblDatum_5
        '
        Me.LblDatum_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance10.TextHAlignAsString = "Right"
        Me.LblDatum_5.Appearance = Appearance10
        Me.LblDatum_5.Location = New System.Drawing.Point(24, 99)
        Me.LblDatum_5.Name = "LblDatum_5"
        Me.LblDatum_5.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_5.TabIndex = 37
        Me.LblDatum_5.Text = "---"
        '
        'LblCastka_Minus_5
        '
        Me.LblCastka_Minus_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance49.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_5.Appearance = Appearance49
        Me.LblCastka_Minus_5.Location = New System.Drawing.Point(125, 99)
        Me.LblCastka_Minus_5.Name = "LblCastka_Minus_5"
        Me.LblCastka_Minus_5.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_5.TabIndex = 36
        Me.LblCastka_Minus_5.Text = "---"
        '
        'LblCastka_Plus_6
        '
        Me.LblCastka_Plus_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance11.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_6.Appearance = Appearance11
        Me.LblCastka_Plus_6.Location = New System.Drawing.Point(511, 117)
        Me.LblCastka_Plus_6.Name = "LblCastka_Plus_6"
        Me.LblCastka_Plus_6.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_6.TabIndex = 41
        Me.LblCastka_Plus_6.Text = "---"
        '
        'LblDatum_6
        '
        Me.LblDatum_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance12.TextHAlignAsString = "Right"
        Me.LblDatum_6.Appearance = Appearance12
        Me.LblDatum_6.Location = New System.Drawing.Point(24, 117)
        Me.LblDatum_6.Name = "LblDatum_6"
        Me.LblDatum_6.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_6.TabIndex = 40
        Me.LblDatum_6.Text = "---"
        '
        'LblCastka_Minus_6
        '
        Me.LblCastka_Minus_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance13.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_6.Appearance = Appearance13
        Me.LblCastka_Minus_6.Location = New System.Drawing.Point(125, 117)
        Me.LblCastka_Minus_6.Name = "LblCastka_Minus_6"
        Me.LblCastka_Minus_6.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_6.TabIndex = 39
        Me.LblCastka_Minus_6.Text = "---"
        '
        'LblCastka_Plus_7
        '
        Me.LblCastka_Plus_7.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance14.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_7.Appearance = Appearance14
        Me.LblCastka_Plus_7.Location = New System.Drawing.Point(511, 135)
        Me.LblCastka_Plus_7.Name = "LblCastka_Plus_7"
        Me.LblCastka_Plus_7.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_7.TabIndex = 44
        Me.LblCastka_Plus_7.Text = "---"
        '
        'LblDatum_7
        '
        Me.LblDatum_7.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance15.TextHAlignAsString = "Right"
        Me.LblDatum_7.Appearance = Appearance15
        Me.LblDatum_7.Location = New System.Drawing.Point(24, 135)
        Me.LblDatum_7.Name = "LblDatum_7"
        Me.LblDatum_7.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_7.TabIndex = 43
        Me.LblDatum_7.Text = "---"
        '
        'LblCastka_Minus_7
        '
        Me.LblCastka_Minus_7.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance16.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_7.Appearance = Appearance16
        Me.LblCastka_Minus_7.Location = New System.Drawing.Point(125, 135)
        Me.LblCastka_Minus_7.Name = "LblCastka_Minus_7"
        Me.LblCastka_Minus_7.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_7.TabIndex = 42
        Me.LblCastka_Minus_7.Text = "---"
        '
        'LblCastka_Plus_8
        '
        Me.LblCastka_Plus_8.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance17.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_8.Appearance = Appearance17
        Me.LblCastka_Plus_8.Location = New System.Drawing.Point(511, 153)
        Me.LblCastka_Plus_8.Name = "LblCastka_Plus_8"
        Me.LblCastka_Plus_8.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_8.TabIndex = 47
        Me.LblCastka_Plus_8.Text = "---"
        '
        'LblDatum_8
        '
        Me.LblDatum_8.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance18.TextHAlignAsString = "Right"
        Me.LblDatum_8.Appearance = Appearance18
        Me.LblDatum_8.Location = New System.Drawing.Point(24, 153)
        Me.LblDatum_8.Name = "LblDatum_8"
        Me.LblDatum_8.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_8.TabIndex = 46
        Me.LblDatum_8.Text = "---"
        '
        'LblCastka_Minus_8
        '
        Me.LblCastka_Minus_8.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance19.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_8.Appearance = Appearance19
        Me.LblCastka_Minus_8.Location = New System.Drawing.Point(125, 153)
        Me.LblCastka_Minus_8.Name = "LblCastka_Minus_8"
        Me.LblCastka_Minus_8.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_8.TabIndex = 45
        Me.LblCastka_Minus_8.Text = "---"
        '
        'LblCastka_Plus_9
        '
        Me.LblCastka_Plus_9.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance50.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_9.Appearance = Appearance50
        Me.LblCastka_Plus_9.Location = New System.Drawing.Point(511, 171)
        Me.LblCastka_Plus_9.Name = "LblCastka_Plus_9"
        Me.LblCastka_Plus_9.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_9.TabIndex = 50
        Me.LblCastka_Plus_9.Text = "---"
        '
        'LblDatum_9
        '
        Me.LblDatum_9.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance20.TextHAlignAsString = "Right"
        Me.LblDatum_9.Appearance = Appearance20
        Me.LblDatum_9.Location = New System.Drawing.Point(24, 171)
        Me.LblDatum_9.Name = "LblDatum_9"
        Me.LblDatum_9.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_9.TabIndex = 49
        Me.LblDatum_9.Text = "---"
        '
        'LblCastka_Minus_9
        '
        Me.LblCastka_Minus_9.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance21.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_9.Appearance = Appearance21
        Me.LblCastka_Minus_9.Location = New System.Drawing.Point(125, 171)
        Me.LblCastka_Minus_9.Name = "LblCastka_Minus_9"
        Me.LblCastka_Minus_9.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_9.TabIndex = 48
        Me.LblCastka_Minus_9.Text = "---"
        '
        'LblCastka_Plus_10
        '
        Me.LblCastka_Plus_10.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance22.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_10.Appearance = Appearance22
        Me.LblCastka_Plus_10.Location = New System.Drawing.Point(511, 189)
        Me.LblCastka_Plus_10.Name = "LblCastka_Plus_10"
        Me.LblCastka_Plus_10.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_10.TabIndex = 53
        Me.LblCastka_Plus_10.Text = "---"
        '
        'LblDatum_10
        '
        Me.LblDatum_10.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance23.TextHAlignAsString = "Right"
        Me.LblDatum_10.Appearance = Appearance23
        Me.LblDatum_10.Location = New System.Drawing.Point(24, 189)
        Me.LblDatum_10.Name = "LblDatum_10"
        Me.LblDatum_10.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_10.TabIndex = 52
        Me.LblDatum_10.Text = "---"
        '
        'LblCastka_Minus_10
        '
        Me.LblCastka_Minus_10.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance24.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_10.Appearance = Appearance24
        Me.LblCastka_Minus_10.Location = New System.Drawing.Point(125, 189)
        Me.LblCastka_Minus_10.Name = "LblCastka_Minus_10"
        Me.LblCastka_Minus_10.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_10.TabIndex = 51
        Me.LblCastka_Minus_10.Text = "---"
        '
        'LblCastka_Plus_11
        '
        Me.LblCastka_Plus_11.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance25.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_11.Appearance = Appearance25
        Me.LblCastka_Plus_11.Location = New System.Drawing.Point(511, 207)
        Me.LblCastka_Plus_11.Name = "LblCastka_Plus_11"
        Me.LblCastka_Plus_11.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_11.TabIndex = 56
        Me.LblCastka_Plus_11.Text = "---"
        '
        'LblDatum_11
        '
        Me.LblDatum_11.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance26.TextHAlignAsString = "Right"
        Me.LblDatum_11.Appearance = Appearance26
        Me.LblDatum_11.Location = New System.Drawing.Point(24, 207)
        Me.LblDatum_11.Name = "LblDatum_11"
        Me.LblDatum_11.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_11.TabIndex = 55
        Me.LblDatum_11.Text = "---"
        '
        'LblCastka_Minus_11
        '
        Me.LblCastka_Minus_11.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance27.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_11.Appearance = Appearance27
        Me.LblCastka_Minus_11.Location = New System.Drawing.Point(125, 207)
        Me.LblCastka_Minus_11.Name = "LblCastka_Minus_11"
        Me.LblCastka_Minus_11.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_11.TabIndex = 54
        Me.LblCastka_Minus_11.Text = "---"
        '
        'LblCastka_Plus_12
        '
        Me.LblCastka_Plus_12.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance28.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_12.Appearance = Appearance28
        Me.LblCastka_Plus_12.Location = New System.Drawing.Point(511, 225)
        Me.LblCastka_Plus_12.Name = "LblCastka_Plus_12"
        Me.LblCastka_Plus_12.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_12.TabIndex = 59
        Me.LblCastka_Plus_12.Text = "---"
        '
        'LblDatum_12
        '
        Me.LblDatum_12.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance51.TextHAlignAsString = "Right"
        Me.LblDatum_12.Appearance = Appearance51
        Me.LblDatum_12.Location = New System.Drawing.Point(24, 225)
        Me.LblDatum_12.Name = "LblDatum_12"
        Me.LblDatum_12.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_12.TabIndex = 58
        Me.LblDatum_12.Text = "---"
        '
        'LblCastka_Minus_12
        '
        Me.LblCastka_Minus_12.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance29.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_12.Appearance = Appearance29
        Me.LblCastka_Minus_12.Location = New System.Drawing.Point(125, 225)
        Me.LblCastka_Minus_12.Name = "LblCastka_Minus_12"
        Me.LblCastka_Minus_12.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_12.TabIndex = 57
        Me.LblCastka_Minus_12.Text = "---"
        '
        'PG_Minus_1
        '
        Me.PG_Minus_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance30.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_1.Appearance = Appearance30
        Me.PG_Minus_1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance31.BackColor = System.Drawing.Color.Red
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_1.FillAppearance = Appearance31
        Me.PG_Minus_1.Location = New System.Drawing.Point(227, 27)
        Me.PG_Minus_1.Maximum = 1
        Me.PG_Minus_1.Name = "PG_Minus_1"
        Me.PG_Minus_1.PercentFormat = ""
        Me.PG_Minus_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_1.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_1.TabIndex = 0
        Me.PG_Minus_1.Text = "[Formatted]"
        '
        'PG_Plus_1
        '
        Me.PG_Plus_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance47.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance47.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_1.Appearance = Appearance47
        Me.PG_Plus_1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance32.BackColor = System.Drawing.Color.Lime
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_1.FillAppearance = Appearance32
        Me.PG_Plus_1.Location = New System.Drawing.Point(369, 27)
        Me.PG_Plus_1.Maximum = 1
        Me.PG_Plus_1.Name = "PG_Plus_1"
        Me.PG_Plus_1.PercentFormat = ""
        Me.PG_Plus_1.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_1.TabIndex = 1
        Me.PG_Plus_1.Text = "[Formatted]"
        '
        'PG_Plus_2
        '
        Me.PG_Plus_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance33.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_2.Appearance = Appearance33
        Me.PG_Plus_2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance34.BackColor = System.Drawing.Color.Lime
        Appearance34.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_2.FillAppearance = Appearance34
        Me.PG_Plus_2.Location = New System.Drawing.Point(369, 45)
        Me.PG_Plus_2.Maximum = 1
        Me.PG_Plus_2.Name = "PG_Plus_2"
        Me.PG_Plus_2.PercentFormat = ""
        Me.PG_Plus_2.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_2.TabIndex = 3
        Me.PG_Plus_2.Text = "[Formatted]"
        '
        'PG_Minus_2
        '
        Me.PG_Minus_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance59.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance59.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_2.Appearance = Appearance59
        Me.PG_Minus_2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance48.BackColor = System.Drawing.Color.Red
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_2.FillAppearance = Appearance48
        Me.PG_Minus_2.Location = New System.Drawing.Point(227, 45)
        Me.PG_Minus_2.Maximum = 1
        Me.PG_Minus_2.Name = "PG_Minus_2"
        Me.PG_Minus_2.PercentFormat = ""
        Me.PG_Minus_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_2.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_2.TabIndex = 2
        Me.PG_Minus_2.Text = "[Formatted]"
        '
        'PG_Plus_3
        '
        Me.PG_Plus_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_3.Appearance = Appearance36
        Me.PG_Plus_3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance60.BackColor = System.Drawing.Color.Lime
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_3.FillAppearance = Appearance60
        Me.PG_Plus_3.Location = New System.Drawing.Point(369, 63)
        Me.PG_Plus_3.Maximum = 1
        Me.PG_Plus_3.Name = "PG_Plus_3"
        Me.PG_Plus_3.PercentFormat = ""
        Me.PG_Plus_3.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_3.TabIndex = 5
        Me.PG_Plus_3.Text = "[Formatted]"
        '
        'PG_Minus_3
        '
        Me.PG_Minus_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance54.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance54.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_3.Appearance = Appearance54
        Me.PG_Minus_3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance46.BackColor = System.Drawing.Color.Red
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_3.FillAppearance = Appearance46
        Me.PG_Minus_3.Location = New System.Drawing.Point(227, 63)
        Me.PG_Minus_3.Maximum = 1
        Me.PG_Minus_3.Name = "PG_Minus_3"
        Me.PG_Minus_3.PercentFormat = ""
        Me.PG_Minus_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_3.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_3.TabIndex = 4
        Me.PG_Minus_3.Text = "[Formatted]"
        '
        'PG_Plus_4
        '
        Me.PG_Plus_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance52.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_4.Appearance = Appearance52
        Me.PG_Plus_4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance41.BackColor = System.Drawing.Color.Lime
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_4.FillAppearance = Appearance41
        Me.PG_Plus_4.Location = New System.Drawing.Point(369, 81)
        Me.PG_Plus_4.Maximum = 1
        Me.PG_Plus_4.Name = "PG_Plus_4"
        Me.PG_Plus_4.PercentFormat = ""
        Me.PG_Plus_4.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_4.TabIndex = 7
        Me.PG_Plus_4.Text = "[Formatted]"
        '
        'PG_Minus_4
        '
        Me.PG_Minus_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance38.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_4.Appearance = Appearance38
        Me.PG_Minus_4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance44.BackColor = System.Drawing.Color.Red
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_4.FillAppearance = Appearance44
        Me.PG_Minus_4.Location = New System.Drawing.Point(227, 81)
        Me.PG_Minus_4.Maximum = 1
        Me.PG_Minus_4.Name = "PG_Minus_4"
        Me.PG_Minus_4.PercentFormat = ""
        Me.PG_Minus_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_4.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_4.TabIndex = 6
        Me.PG_Minus_4.Text = "[Formatted]"
        '
        'PG_Plus_5
        '
        Me.PG_Plus_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance39.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance39.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_5.Appearance = Appearance39
        Me.PG_Plus_5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance42.BackColor = System.Drawing.Color.Lime
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_5.FillAppearance = Appearance42
        Me.PG_Plus_5.Location = New System.Drawing.Point(369, 99)
        Me.PG_Plus_5.Maximum = 1
        Me.PG_Plus_5.Name = "PG_Plus_5"
        Me.PG_Plus_5.PercentFormat = ""
        Me.PG_Plus_5.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_5.TabIndex = 9
        Me.PG_Plus_5.Text = "[Formatted]"
        '
        'PG_Minus_5
        '
        Me.PG_Minus_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance45.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance45.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_5.Appearance = Appearance45
        Me.PG_Minus_5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance40.BackColor = System.Drawing.Color.Red
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_5.FillAppearance = Appearance40
        Me.PG_Minus_5.Location = New System.Drawing.Point(227, 99)
        Me.PG_Minus_5.Maximum = 1
        Me.PG_Minus_5.Name = "PG_Minus_5"
        Me.PG_Minus_5.PercentFormat = ""
        Me.PG_Minus_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_5.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_5.TabIndex = 8
        Me.PG_Minus_5.Text = "[Formatted]"
        '
        'PG_Plus_6
        '
        Me.PG_Plus_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance53.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance53.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_6.Appearance = Appearance53
        Me.PG_Plus_6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance35.BackColor = System.Drawing.Color.Lime
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_6.FillAppearance = Appearance35
        Me.PG_Plus_6.Location = New System.Drawing.Point(369, 117)
        Me.PG_Plus_6.Maximum = 1
        Me.PG_Plus_6.Name = "PG_Plus_6"
        Me.PG_Plus_6.PercentFormat = ""
        Me.PG_Plus_6.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_6.TabIndex = 11
        Me.PG_Plus_6.Text = "[Formatted]"
        '
        'PG_Minus_6
        '
        Me.PG_Minus_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance61.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance61.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_6.Appearance = Appearance61
        Me.PG_Minus_6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance67.BackColor = System.Drawing.Color.Red
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_6.FillAppearance = Appearance67
        Me.PG_Minus_6.Location = New System.Drawing.Point(227, 117)
        Me.PG_Minus_6.Maximum = 1
        Me.PG_Minus_6.Name = "PG_Minus_6"
        Me.PG_Minus_6.PercentFormat = ""
        Me.PG_Minus_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_6.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_6.TabIndex = 10
        Me.PG_Minus_6.Text = "[Formatted]"
        '
        'PG_Plus_7
        '
        Me.PG_Plus_7.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance68.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance68.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_7.Appearance = Appearance68
        Me.PG_Plus_7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance55.BackColor = System.Drawing.Color.Lime
        Appearance55.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_7.FillAppearance = Appearance55
        Me.PG_Plus_7.Location = New System.Drawing.Point(369, 135)
        Me.PG_Plus_7.Maximum = 1
        Me.PG_Plus_7.Name = "PG_Plus_7"
        Me.PG_Plus_7.PercentFormat = ""
        Me.PG_Plus_7.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_7.TabIndex = 13
        Me.PG_Plus_7.Text = "[Formatted]"
        '
        'PG_Minus_7
        '
        Me.PG_Minus_7.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance58.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance58.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_7.Appearance = Appearance58
        Me.PG_Minus_7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance66.BackColor = System.Drawing.Color.Red
        Appearance66.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_7.FillAppearance = Appearance66
        Me.PG_Minus_7.Location = New System.Drawing.Point(227, 135)
        Me.PG_Minus_7.Maximum = 1
        Me.PG_Minus_7.Name = "PG_Minus_7"
        Me.PG_Minus_7.PercentFormat = ""
        Me.PG_Minus_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_7.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_7.TabIndex = 12
        Me.PG_Minus_7.Text = "[Formatted]"
        '
        'PG_Plus_8
        '
        Me.PG_Plus_8.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance62.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance62.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_8.Appearance = Appearance62
        Me.PG_Plus_8.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance57.BackColor = System.Drawing.Color.Lime
        Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_8.FillAppearance = Appearance57
        Me.PG_Plus_8.Location = New System.Drawing.Point(369, 153)
        Me.PG_Plus_8.Maximum = 1
        Me.PG_Plus_8.Name = "PG_Plus_8"
        Me.PG_Plus_8.PercentFormat = ""
        Me.PG_Plus_8.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_8.TabIndex = 15
        Me.PG_Plus_8.Text = "[Formatted]"
        '
        'PG_Minus_8
        '
        Me.PG_Minus_8.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance69.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance69.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_8.Appearance = Appearance69
        Me.PG_Minus_8.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance64.BackColor = System.Drawing.Color.Red
        Appearance64.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_8.FillAppearance = Appearance64
        Me.PG_Minus_8.Location = New System.Drawing.Point(227, 153)
        Me.PG_Minus_8.Maximum = 1
        Me.PG_Minus_8.Name = "PG_Minus_8"
        Me.PG_Minus_8.PercentFormat = ""
        Me.PG_Minus_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_8.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_8.TabIndex = 14
        Me.PG_Minus_8.Text = "[Formatted]"
        '
        'PG_Plus_9
        '
        Me.PG_Plus_9.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance56.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance56.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_9.Appearance = Appearance56
        Me.PG_Plus_9.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance65.BackColor = System.Drawing.Color.Lime
        Appearance65.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_9.FillAppearance = Appearance65
        Me.PG_Plus_9.Location = New System.Drawing.Point(369, 171)
        Me.PG_Plus_9.Maximum = 1
        Me.PG_Plus_9.Name = "PG_Plus_9"
        Me.PG_Plus_9.PercentFormat = ""
        Me.PG_Plus_9.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_9.TabIndex = 17
        Me.PG_Plus_9.Text = "[Formatted]"
        '
        'PG_Minus_9
        '
        Me.PG_Minus_9.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance70.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance70.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_9.Appearance = Appearance70
        Me.PG_Minus_9.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance63.BackColor = System.Drawing.Color.Red
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_9.FillAppearance = Appearance63
        Me.PG_Minus_9.Location = New System.Drawing.Point(227, 171)
        Me.PG_Minus_9.Maximum = 1
        Me.PG_Minus_9.Name = "PG_Minus_9"
        Me.PG_Minus_9.PercentFormat = ""
        Me.PG_Minus_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_9.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_9.TabIndex = 16
        Me.PG_Minus_9.Text = "[Formatted]"
        '
        'PG_Plus_10
        '
        Me.PG_Plus_10.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance71.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance71.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_10.Appearance = Appearance71
        Me.PG_Plus_10.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance73.BackColor = System.Drawing.Color.Lime
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_10.FillAppearance = Appearance73
        Me.PG_Plus_10.Location = New System.Drawing.Point(369, 189)
        Me.PG_Plus_10.Maximum = 1
        Me.PG_Plus_10.Name = "PG_Plus_10"
        Me.PG_Plus_10.PercentFormat = ""
        Me.PG_Plus_10.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_10.TabIndex = 19
        Me.PG_Plus_10.Text = "[Formatted]"
        '
        'PG_Minus_10
        '
        Me.PG_Minus_10.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance72.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance72.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_10.Appearance = Appearance72
        Me.PG_Minus_10.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance75.BackColor = System.Drawing.Color.Red
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_10.FillAppearance = Appearance75
        Me.PG_Minus_10.Location = New System.Drawing.Point(227, 189)
        Me.PG_Minus_10.Maximum = 1
        Me.PG_Minus_10.Name = "PG_Minus_10"
        Me.PG_Minus_10.PercentFormat = ""
        Me.PG_Minus_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_10.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_10.TabIndex = 18
        Me.PG_Minus_10.Text = "[Formatted]"
        '
        'PG_Plus_11
        '
        Me.PG_Plus_11.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance74.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance74.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_11.Appearance = Appearance74
        Me.PG_Plus_11.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance77.BackColor = System.Drawing.Color.Lime
        Appearance77.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_11.FillAppearance = Appearance77
        Me.PG_Plus_11.Location = New System.Drawing.Point(369, 207)
        Me.PG_Plus_11.Maximum = 1
        Me.PG_Plus_11.Name = "PG_Plus_11"
        Me.PG_Plus_11.PercentFormat = ""
        Me.PG_Plus_11.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_11.TabIndex = 21
        Me.PG_Plus_11.Text = "[Formatted]"
        '
        'PG_Minus_11
        '
        Me.PG_Minus_11.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance76.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance76.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_11.Appearance = Appearance76
        Me.PG_Minus_11.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance78.BackColor = System.Drawing.Color.Red
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_11.FillAppearance = Appearance78
        Me.PG_Minus_11.Location = New System.Drawing.Point(227, 207)
        Me.PG_Minus_11.Maximum = 1
        Me.PG_Minus_11.Name = "PG_Minus_11"
        Me.PG_Minus_11.PercentFormat = ""
        Me.PG_Minus_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_11.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_11.TabIndex = 20
        Me.PG_Minus_11.Text = "[Formatted]"
        '
        'PG_Plus_12
        '
        Me.PG_Plus_12.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance79.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance79.BorderColor = System.Drawing.Color.Silver
        Me.PG_Plus_12.Appearance = Appearance79
        Me.PG_Plus_12.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance80.BackColor = System.Drawing.Color.Lime
        Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Plus_12.FillAppearance = Appearance80
        Me.PG_Plus_12.Location = New System.Drawing.Point(369, 225)
        Me.PG_Plus_12.Maximum = 1
        Me.PG_Plus_12.Name = "PG_Plus_12"
        Me.PG_Plus_12.PercentFormat = ""
        Me.PG_Plus_12.Size = New System.Drawing.Size(140, 16)
        Me.PG_Plus_12.TabIndex = 23
        Me.PG_Plus_12.Text = "[Formatted]"
        '
        'PG_Minus_12
        '
        Me.PG_Minus_12.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance81.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance81.BorderColor = System.Drawing.Color.Silver
        Me.PG_Minus_12.Appearance = Appearance81
        Me.PG_Minus_12.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Appearance82.BackColor = System.Drawing.Color.Red
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.PG_Minus_12.FillAppearance = Appearance82
        Me.PG_Minus_12.Location = New System.Drawing.Point(227, 225)
        Me.PG_Minus_12.Maximum = 1
        Me.PG_Minus_12.Name = "PG_Minus_12"
        Me.PG_Minus_12.PercentFormat = ""
        Me.PG_Minus_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PG_Minus_12.Size = New System.Drawing.Size(140, 16)
        Me.PG_Minus_12.TabIndex = 22
        Me.PG_Minus_12.Text = "[Formatted]"
        '
        'LblCastka_Minus_1
        '
        Me.LblCastka_Minus_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance83.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_1.Appearance = Appearance83
        Me.LblCastka_Minus_1.Location = New System.Drawing.Point(125, 27)
        Me.LblCastka_Minus_1.Name = "LblCastka_Minus_1"
        Me.LblCastka_Minus_1.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_1.TabIndex = 24
        Me.LblCastka_Minus_1.Text = "---"
        '
        'LblDatum_1
        '
        Me.LblDatum_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance84.TextHAlignAsString = "Right"
        Me.LblDatum_1.Appearance = Appearance84
        Me.LblDatum_1.Location = New System.Drawing.Point(24, 27)
        Me.LblDatum_1.Name = "LblDatum_1"
        Me.LblDatum_1.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_1.TabIndex = 25
        Me.LblDatum_1.Text = "---"
        '
        'LblCastka_Minus_2
        '
        Me.LblCastka_Minus_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance85.TextHAlignAsString = "Right"
        Me.LblCastka_Minus_2.Appearance = Appearance85
        Me.LblCastka_Minus_2.Location = New System.Drawing.Point(125, 45)
        Me.LblCastka_Minus_2.Name = "LblCastka_Minus_2"
        Me.LblCastka_Minus_2.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Minus_2.TabIndex = 26
        Me.LblCastka_Minus_2.Text = "---"
        '
        'LblDatum_2
        '
        Me.LblDatum_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance86.TextHAlignAsString = "Right"
        Me.LblDatum_2.Appearance = Appearance86
        Me.LblDatum_2.Location = New System.Drawing.Point(24, 45)
        Me.LblDatum_2.Name = "LblDatum_2"
        Me.LblDatum_2.Size = New System.Drawing.Size(98, 16)
        Me.LblDatum_2.TabIndex = 27
        Me.LblDatum_2.Text = "---"
        '
        'LblCastka_Plus_1
        '
        Me.LblCastka_Plus_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance87.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_1.Appearance = Appearance87
        Me.LblCastka_Plus_1.Location = New System.Drawing.Point(511, 27)
        Me.LblCastka_Plus_1.Name = "LblCastka_Plus_1"
        Me.LblCastka_Plus_1.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_1.TabIndex = 28
        Me.LblCastka_Plus_1.Text = "---"
        '
        'LblCastka_Plus_2
        '
        Me.LblCastka_Plus_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance88.TextHAlignAsString = "Right"
        Me.LblCastka_Plus_2.Appearance = Appearance88
        Me.LblCastka_Plus_2.Location = New System.Drawing.Point(511, 45)
        Me.LblCastka_Plus_2.Name = "LblCastka_Plus_2"
        Me.LblCastka_Plus_2.Size = New System.Drawing.Size(98, 16)
        Me.LblCastka_Plus_2.TabIndex = 29
        Me.LblCastka_Plus_2.Text = "---"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.BtnRefresh)
        Me.UltraTabPageControl2.Controls.Add(Me.Label4)
        Me.UltraTabPageControl2.Controls.Add(Me.nmRok)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(614, 273)
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Location = New System.Drawing.Point(198, 8)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(68, 22)
        Me.BtnRefresh.TabIndex = 5
        Me.BtnRefresh.Text = "Načíst"
        '
        'Label4
        '
        Appearance89.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance89
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 18)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Začít rokem :"
        '
        'nmRok
        '
        Me.nmRok.FormatString = "#0"
        Me.nmRok.Location = New System.Drawing.Point(96, 8)
        Me.nmRok.MaskInput = "nnnn"
        Me.nmRok.MaxValue = 2100
        Me.nmRok.MinValue = 1950
        Me.nmRok.Name = "nmRok"
        Me.nmRok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmRok.Size = New System.Drawing.Size(100, 21)
        Me.nmRok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmRok.TabIndex = 3
        Me.nmRok.Value = 2000
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.Location = New System.Drawing.Point(116, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(278, 32)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 57
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 21
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarButton
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(577, 10)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(72, 25)
        Me.BtnClose.TabIndex = 61
        Me.BtnClose.Tag = "<LS:3008#>"
        Me.BtnClose.Text = "Zavřít"
        '
        'FrmObratZakaznika_Fill_Panel
        '
        Me.FrmObratZakaznika_Fill_Panel.Controls.Add(Me.Panel1)
        Me.FrmObratZakaznika_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmObratZakaznika_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmObratZakaznika_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.FrmObratZakaznika_Fill_Panel.Name = "FrmObratZakaznika_Fill_Panel"
        Me.FrmObratZakaznika_Fill_Panel.Padding = New System.Windows.Forms.Padding(15)
        Me.FrmObratZakaznika_Fill_Panel.Size = New System.Drawing.Size(662, 327)
        Me.FrmObratZakaznika_Fill_Panel.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Controls.Add(Me.BtnClose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 402)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(662, 44)
        Me.Panel2.TabIndex = 366
        '
        'UltraLabel2
        '
        Appearance90.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance90.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Me.UltraLabel2.Appearance = Appearance90
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(662, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AxCaption2
        '
        Me.AxCaption2.BackColor = System.Drawing.Color.White
        Me.AxCaption2.Caption = "Vývoj obratu zákazníka (pouze zboží bez DPH)"
        Me.AxCaption2.Description = "Nastavení potřebného prověření pro přístup k informacím spojeným s tímto kontakte" & _
            "m."
        Me.AxCaption2.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption2.Image = My.Resources.Resources.Reports_Pie_Chart_Information
        Me.AxCaption2.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption2.Name = "AxCaption2"
        Me.AxCaption2.Size = New System.Drawing.Size(662, 75)
        Me.AxCaption2.TabIndex = 367
        '
        'FrmObratZakaznika
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(662, 446)
        Me.Controls.Add(Me.FrmObratZakaznika_Fill_Panel)
        Me.Controls.Add(Me.AxCaption2)
        Me.Controls.Add(Me.Panel2)
        Me.MinimumSize = New System.Drawing.Size(640, 446)
        Me.Name = "FrmObratZakaznika"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmObratZakaznika"
        Me.Panel1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.nmRok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmObratZakaznika_Fill_Panel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
