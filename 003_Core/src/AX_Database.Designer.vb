<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_Database
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSelDB As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblDBState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnDBOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboProvider As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents TxtConString As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents CboDatabase As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TxtUserName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtPWD As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblTabulka As Infragistics.Win.Misc.UltraLabel

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AX_Database))
        Me.CboProvider = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnSelDB = New Infragistics.Win.Misc.UltraButton
        Me.LblDBState = New Infragistics.Win.Misc.UltraLabel
        Me.BtnDBOpen = New Infragistics.Win.Misc.UltraButton
        Me.TxtConString = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.CboDatabase = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TxtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtPWD = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton
        Me.LblTabulka = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'CboProvider
        '
        Me.CboProvider.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboProvider.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboProvider.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboProvider.Location = New System.Drawing.Point(116, 5)
        Me.CboProvider.Name = "CboProvider"
        Me.CboProvider.Size = New System.Drawing.Size(138, 19)
        Me.CboProvider.TabIndex = 255
        Me.CboProvider.Text = Nothing
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 18)
        Me.Label8.TabIndex = 254
        Me.Label8.Text = "Typ databáze :"
        Me.Label8.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'BtnSelDB
        '
        Me.BtnSelDB.Appearance.Image = CType(resources.GetObject("BtnSelDB.Image"), System.Drawing.Bitmap)
        Me.BtnSelDB.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnSelDB.Location = New System.Drawing.Point(256, 5)
        Me.BtnSelDB.Name = "BtnSelDB"
        Me.BtnSelDB.Size = New System.Drawing.Size(66, 20)
        Me.BtnSelDB.TabIndex = 253
        Me.BtnSelDB.TabStop = False
        Me.BtnSelDB.Text = "Vybrat"
        Me.BtnSelDB.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'LblDBState
        '
        Me.LblDBState.Location = New System.Drawing.Point(116, 138)
        Me.LblDBState.Name = "LblDBState"
        Me.LblDBState.Size = New System.Drawing.Size(208, 16)
        Me.LblDBState.TabIndex = 252
        Me.LblDBState.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
        '
        'BtnDBOpen
        '
        Me.BtnDBOpen.ForeColor = System.Drawing.Color.Black
        Me.BtnDBOpen.Appearance.Image = CType(resources.GetObject("BtnDBOpen.Image"), System.Drawing.Bitmap)
        Me.BtnDBOpen.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnDBOpen.Location = New System.Drawing.Point(324, 5)
        Me.BtnDBOpen.Name = "BtnDBOpen"
        Me.BtnDBOpen.Size = New System.Drawing.Size(66, 20)
        Me.BtnDBOpen.TabIndex = 251
        Me.BtnDBOpen.TabStop = False
        Me.BtnDBOpen.Text = "Otevřít"
        Me.BtnDBOpen.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'TxtConString
        '
        Me.TxtConString.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtConString.Location = New System.Drawing.Point(116, 26)
        Me.TxtConString.Multiline = True
        Me.TxtConString.Name = "TxtConString"
        Me.TxtConString.Size = New System.Drawing.Size(340, 44)
        Me.TxtConString.TabIndex = 250
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 249
        Me.Label5.Text = "Databáze :"
        Me.Label5.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'CboDatabase
        '
        Me.CboDatabase.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboDatabase.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboDatabase.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboDatabase.Location = New System.Drawing.Point(116, 116)
        Me.CboDatabase.Name = "CboDatabase"
        Me.CboDatabase.Size = New System.Drawing.Size(340, 19)
        Me.CboDatabase.TabIndex = 246
        Me.CboDatabase.Text = Nothing
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.TabIndex = 245
        Me.Label1.Text = "Tabulka :"
        Me.Label1.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'TxtUserName
        '
        Me.TxtUserName.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtUserName.Location = New System.Drawing.Point(116, 72)
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Size = New System.Drawing.Size(340, 19)
        Me.TxtUserName.TabIndex = 256
        '
        'TxtPWD
        '
        Me.TxtPWD.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtPWD.Location = New System.Drawing.Point(116, 94)
        Me.TxtPWD.Name = "TxtPWD"
        Me.TxtPWD.Size = New System.Drawing.Size(340, 19)
        Me.TxtPWD.TabIndex = 257
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.TabIndex = 258
        Me.Label2.Text = "Uživatel :"
        Me.Label2.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 259
        Me.Label3.Text = "Heslo :"
        Me.Label3.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'BtnClose
        '
        Me.BtnClose.Enabled = False
        Me.BtnClose.Appearance.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Bitmap)
        Me.BtnClose.Appearance.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnClose.Location = New System.Drawing.Point(392, 5)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(64, 20)
        Me.BtnClose.TabIndex = 260
        Me.BtnClose.TabStop = False
        Me.BtnClose.Text = "Zavřít"
        Me.BtnClose.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        '
        'LblTabulka
        '
        Me.LblTabulka.Location = New System.Drawing.Point(326, 138)
        Me.LblTabulka.Name = "LblTabulka"
        Me.LblTabulka.Size = New System.Drawing.Size(130, 16)
        Me.LblTabulka.TabIndex = 261
        Me.LblTabulka.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
        '
        'AX_Database
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblTabulka, Me.BtnClose, Me.Label3, Me.Label2, Me.TxtPWD, Me.TxtUserName, Me.CboProvider, Me.Label8, Me.BtnSelDB, Me.LblDBState, Me.BtnDBOpen, Me.TxtConString, Me.Label5, Me.CboDatabase, Me.Label1})
        Me.Name = "AX_Database"
        Me.Size = New System.Drawing.Size(462, 160)
        Me.ResumeLayout(False)

    End Sub
End Class
