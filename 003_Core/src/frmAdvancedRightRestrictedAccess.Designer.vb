<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedRightRestrictedAccess
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.BtnClose = New Infragistics.Win.Misc.UltraButton()
        Me.FrmNemaPristup_Fill_Panel = New System.Windows.Forms.Panel()
        Me.lblTyp = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPopis = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblNazev = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.FrmNemaPristup_Fill_Panel.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Neoprávněný přístup"
        Me.AxCaption1.Description = "Pro dokončení této akce nemáto potřebné oprávnění. O přidělení potřebného oprávně" & _
            "ní požádejte svého nadřízeného."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Secure48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(493, 60)
        Me.AxCaption1.TabIndex = 349
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(409, 209)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.ShowOutline = False
        Me.BtnClose.Size = New System.Drawing.Size(72, 25)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Tag = "<LS:2984#>"
        Me.BtnClose.Text = "Zavřít"
        '
        'FrmNemaPristup_Fill_Panel
        '
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.lblTyp)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.lblPopis)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.BtnClose)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.LblNazev)
        Me.FrmNemaPristup_Fill_Panel.Controls.Add(Me.Label3)
        Me.FrmNemaPristup_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmNemaPristup_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmNemaPristup_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmNemaPristup_Fill_Panel.Name = "FrmNemaPristup_Fill_Panel"
        Me.FrmNemaPristup_Fill_Panel.Size = New System.Drawing.Size(493, 245)
        Me.FrmNemaPristup_Fill_Panel.TabIndex = 1
        '
        'lblTyp
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Arial"
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.TextHAlignAsString = "Left"
        Me.lblTyp.Appearance = Appearance1
        Me.lblTyp.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTyp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTyp.ForeColor = System.Drawing.Color.Crimson
        Me.lblTyp.Location = New System.Drawing.Point(162, 159)
        Me.lblTyp.Name = "lblTyp"
        Me.lblTyp.Size = New System.Drawing.Size(277, 43)
        Me.lblTyp.TabIndex = 353
        Me.lblTyp.Text = "---"
        '
        'UltraLabel3
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(32, 158)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(124, 18)
        Me.UltraLabel3.TabIndex = 352
        Me.UltraLabel3.Tag = "<LS:2983#>"
        Me.UltraLabel3.Text = "Typ:"
        '
        'lblPopis
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Arial"
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.TextHAlignAsString = "Left"
        Me.lblPopis.Appearance = Appearance4
        Me.lblPopis.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPopis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPopis.ForeColor = System.Drawing.Color.Crimson
        Me.lblPopis.Location = New System.Drawing.Point(162, 117)
        Me.lblPopis.Name = "lblPopis"
        Me.lblPopis.Size = New System.Drawing.Size(277, 43)
        Me.lblPopis.TabIndex = 351
        Me.lblPopis.Text = "---"
        '
        'UltraLabel2
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 116)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(124, 18)
        Me.UltraLabel2.TabIndex = 350
        Me.UltraLabel2.Tag = "<LS:2982#>"
        Me.UltraLabel2.Text = "Popis :"
        '
        'LblNazev
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Arial"
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.TextHAlignAsString = "Left"
        Me.LblNazev.Appearance = Appearance3
        Me.LblNazev.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNazev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblNazev.ForeColor = System.Drawing.Color.Crimson
        Me.LblNazev.Location = New System.Drawing.Point(162, 95)
        Me.LblNazev.Name = "LblNazev"
        Me.LblNazev.Size = New System.Drawing.Size(277, 18)
        Me.LblNazev.TabIndex = 5
        Me.LblNazev.Text = "---"
        '
        'Label3
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance6
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(32, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "<LS:2981#>"
        Me.Label3.Text = "Oprávnění :"
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.None
        '
        'frmAdvancedRightRestrictedAccess
        '
        Me.AcceptButton = Me.BtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(493, 245)
        Me.Controls.Add(Me.FrmNemaPristup_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAdvancedRightRestrictedAccess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neoprávněný přístup"
        Me.FrmNemaPristup_Fill_Panel.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents BtnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FrmNemaPristup_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents LblNazev As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPopis As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTyp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
End Class
