<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddMissedCallRemark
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
        Me.gbSaving = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.chkHiddenCall = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCasHovoru = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPartner = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCallerID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUzivatel = New Infragistics.Win.Misc.UltraLabel()
        Me.IxlezaCaption1 = New Core.IxlezaCaption()
        Me.gbSaving.SuspendLayout()
        CType(Me.chkHiddenCall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbSaving
        '
        Me.gbSaving.BackColor = System.Drawing.Color.Transparent
        Me.gbSaving.Controls.Add(Me.Panel3)
        Me.gbSaving.Controls.Add(Me.BtnCancel)
        Me.gbSaving.Controls.Add(Me.BtnOK)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
        Me.gbSaving.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
        Me.gbSaving.Controls.Add(Me.chkHiddenCall)
        Me.gbSaving.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbSaving.Location = New System.Drawing.Point(0, 382)
        Me.gbSaving.Name = "gbSaving"
        Me.gbSaving.Size = New System.Drawing.Size(511, 50)
        Me.gbSaving.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(511, 1)
        Me.Panel3.TabIndex = 408
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(425, 13)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(72, 25)
        Me.BtnCancel.TabIndex = 362
        Me.BtnCancel.Tag = "<LS:2201#>"
        Me.BtnCancel.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOK.Location = New System.Drawing.Point(347, 13)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 361
        Me.BtnOK.Tag = "<LS:2200#>"
        Me.BtnOK.Text = "Uložit"
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 50)
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(511, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 50)
        '
        '_Panel3_Toolbars_Dock_Area_Top
        '
        Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(511, 0)
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 50)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(511, 0)
        '
        'chkHiddenCall
        '
        Me.chkHiddenCall.Location = New System.Drawing.Point(10, 15)
        Me.chkHiddenCall.Name = "chkHiddenCall"
        Me.chkHiddenCall.Size = New System.Drawing.Size(120, 20)
        Me.chkHiddenCall.TabIndex = 2
        Me.chkHiddenCall.Text = "Hovor vyřízený"
        '
        'txtPoznamka
        '
        Me.txtPoznamka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPoznamka.Location = New System.Drawing.Point(12, 189)
        Me.txtPoznamka.MaxLength = 500
        Me.txtPoznamka.Multiline = True
        Me.txtPoznamka.Name = "txtPoznamka"
        Me.txtPoznamka.Size = New System.Drawing.Size(489, 187)
        Me.txtPoznamka.TabIndex = 3
        '
        'UltraLabel1
        '
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(85, 59)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(68, 14)
        Me.UltraLabel1.TabIndex = 5
        Me.UltraLabel1.Text = "Čas hovoru :"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Location = New System.Drawing.Point(80, 133)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(73, 14)
        Me.UltraLabel2.TabIndex = 6
        Me.UltraLabel2.Text = "Hovor vyřídil :"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 108)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(140, 14)
        Me.UltraLabel3.TabIndex = 7
        Me.UltraLabel3.Text = "Číslo volaného/volajícícho :"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 169)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(64, 14)
        Me.UltraLabel4.TabIndex = 8
        Me.UltraLabel4.Text = "Poznámka :"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Location = New System.Drawing.Point(106, 84)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(47, 14)
        Me.UltraLabel5.TabIndex = 9
        Me.UltraLabel5.Text = "Partner :"
        '
        'lblCasHovoru
        '
        Me.lblCasHovoru.AutoSize = True
        Me.lblCasHovoru.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCasHovoru.Location = New System.Drawing.Point(159, 59)
        Me.lblCasHovoru.Name = "lblCasHovoru"
        Me.lblCasHovoru.Size = New System.Drawing.Size(66, 14)
        Me.lblCasHovoru.TabIndex = 10
        Me.lblCasHovoru.Text = "UltraLabel6"
        '
        'lblPartner
        '
        Me.lblPartner.AutoSize = True
        Me.lblPartner.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPartner.Location = New System.Drawing.Point(159, 83)
        Me.lblPartner.Name = "lblPartner"
        Me.lblPartner.Size = New System.Drawing.Size(66, 14)
        Me.lblPartner.TabIndex = 11
        Me.lblPartner.Text = "UltraLabel6"
        '
        'lblCallerID
        '
        Me.lblCallerID.AutoSize = True
        Me.lblCallerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCallerID.Location = New System.Drawing.Point(159, 108)
        Me.lblCallerID.Name = "lblCallerID"
        Me.lblCallerID.Size = New System.Drawing.Size(66, 14)
        Me.lblCallerID.TabIndex = 12
        Me.lblCallerID.Text = "UltraLabel7"
        '
        'lblUzivatel
        '
        Me.lblUzivatel.AutoSize = True
        Me.lblUzivatel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUzivatel.Location = New System.Drawing.Point(159, 133)
        Me.lblUzivatel.Name = "lblUzivatel"
        Me.lblUzivatel.Size = New System.Drawing.Size(66, 14)
        Me.lblUzivatel.TabIndex = 13
        Me.lblUzivatel.Text = "UltraLabel8"
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Editace telefonního hovoru"
        Me.IxlezaCaption1.DateFrom = New Date(2012, 7, 23, 8, 32, 19, 466)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 7, 23, 8, 32, 19, 466)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Zde můžete hovor označit za vyřízený, přidat k hovoru poznámku atd."
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.GridLayout.Grid = Nothing
        Me.IxlezaCaption1.GridLayout.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.IxlezaCaption1.GridLayout.HiddenColumns = ""
        Me.IxlezaCaption1.Image = My.Resources.Resources.Phone_32x32_Red
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(511, 48)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 4
        Me.IxlezaCaption1.TOPValue = Core.IxlezaCaption.TopSelectEnum.v5000
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'frmAddMissedCallRemark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 432)
        Me.Controls.Add(Me.lblUzivatel)
        Me.Controls.Add(Me.lblCallerID)
        Me.Controls.Add(Me.lblPartner)
        Me.Controls.Add(Me.lblCasHovoru)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Controls.Add(Me.txtPoznamka)
        Me.Controls.Add(Me.gbSaving)
        Me.Name = "frmAddMissedCallRemark"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editace zmeškaného telefonního hovoru"
        Me.gbSaving.ResumeLayout(False)
        CType(Me.chkHiddenCall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbSaving As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents chkHiddenCall As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCasHovoru As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPartner As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCallerID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUzivatel As Infragistics.Win.Misc.UltraLabel
End Class
