<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetSerialNumsOut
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
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.LstSerNums = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblMnozstvi = New Infragistics.Win.Misc.UltraLabel()
        Me.LblSklad = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPolozka = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.LblCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CtlBarCode1 = New Core.ctlBarCode()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.GetSerialNumsOut_Fill_Panel = New System.Windows.Forms.Panel()
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetSerialNumsOut_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(532, 466)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 12
        Me.BtnOK.Tag = "<LS:1754#>"
        Me.BtnOK.Text = "Použít"
        '
        'LstSerNums
        '
        Me.LstSerNums.CheckBoxes = True
        Me.LstSerNums.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LstSerNums.Location = New System.Drawing.Point(12, 219)
        Me.LstSerNums.Name = "LstSerNums"
        Me.LstSerNums.Size = New System.Drawing.Size(608, 241)
        Me.LstSerNums.TabIndex = 14
        Me.LstSerNums.UseCompatibleStateImageBehavior = False
        Me.LstSerNums.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Sériové číslo"
        Me.ColumnHeader1.Width = 176
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Číslo příjemky"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Datum příjmu"
        Me.ColumnHeader3.Width = 134
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Číslo dokladu dodavatele"
        Me.ColumnHeader4.Width = 123
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 107)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(100, 19)
        Me.UltraLabel2.TabIndex = 16
        Me.UltraLabel2.Tag = "<LS:1751#>"
        Me.UltraLabel2.Text = "Ze skladu :"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 128)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(100, 19)
        Me.UltraLabel4.TabIndex = 18
        Me.UltraLabel4.Tag = "<LS:1752#>"
        Me.UltraLabel4.Text = "Množství :"
        '
        'LblMnozstvi
        '
        Me.LblMnozstvi.Location = New System.Drawing.Point(114, 128)
        Me.LblMnozstvi.Name = "LblMnozstvi"
        Me.LblMnozstvi.Size = New System.Drawing.Size(100, 19)
        Me.LblMnozstvi.TabIndex = 22
        Me.LblMnozstvi.Text = "---"
        '
        'LblSklad
        '
        Me.LblSklad.Location = New System.Drawing.Point(114, 107)
        Me.LblSklad.Name = "LblSklad"
        Me.LblSklad.Size = New System.Drawing.Size(163, 19)
        Me.LblSklad.TabIndex = 20
        Me.LblSklad.Text = "---"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 82)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(100, 19)
        Me.UltraLabel5.TabIndex = 23
        Me.UltraLabel5.Tag = "<LS:1750#>"
        Me.UltraLabel5.Text = "Položka :"
        '
        'LblPolozka
        '
        Me.LblPolozka.Location = New System.Drawing.Point(114, 82)
        Me.LblPolozka.Name = "LblPolozka"
        Me.LblPolozka.Size = New System.Drawing.Size(438, 19)
        Me.LblPolozka.TabIndex = 24
        Me.LblPolozka.Text = "---"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.LblInfo)
        Me.Panel2.Controls.Add(Me.LblCaption)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.UltraLabel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(632, 69)
        Me.Panel2.TabIndex = 348
        '
        'LblInfo
        '
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblInfo.Location = New System.Drawing.Point(74, 28)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(315, 38)
        Me.LblInfo.TabIndex = 346
        Me.LblInfo.Text = "V seznamu zvolte sériová čísla, která chcete vydat."
        '
        'LblCaption
        '
        Me.LblCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblCaption.Location = New System.Drawing.Point(74, 0)
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.Size = New System.Drawing.Size(558, 33)
        Me.LblCaption.TabIndex = 343
        Me.LblCaption.Tag = "<LS:1749#>"
        Me.LblCaption.Text = "Sériová čísla"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = Global.Core.My.Resources.Resources.Tool_48
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(74, 67)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 344
        Me.PictureBox1.TabStop = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 67)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(632, 2)
        Me.UltraLabel3.TabIndex = 342
        '
        'CtlBarCode1
        '
        Me.CtlBarCode1.BarCode = ""
        Me.CtlBarCode1.Location = New System.Drawing.Point(329, 193)
        Me.CtlBarCode1.Name = "CtlBarCode1"
        Me.CtlBarCode1.Size = New System.Drawing.Size(291, 20)
        Me.CtlBarCode1.TabIndex = 349
        '
        'Label9
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance1
        Me.Label9.Location = New System.Drawing.Point(12, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(311, 20)
        Me.Label9.TabIndex = 350
        Me.Label9.Tag = "<LS:1753#>"
        Me.Label9.Text = "Sériové číslo (čárový kód) :"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        '
        'GetSerialNumsOut_Fill_Panel
        '
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.Label9)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.CtlBarCode1)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.Panel2)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.LblPolozka)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.LblMnozstvi)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.LblSklad)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.LstSerNums)
        Me.GetSerialNumsOut_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.GetSerialNumsOut_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GetSerialNumsOut_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetSerialNumsOut_Fill_Panel.Location = New System.Drawing.Point(4, 20)
        Me.GetSerialNumsOut_Fill_Panel.Name = "GetSerialNumsOut_Fill_Panel"
        Me.GetSerialNumsOut_Fill_Panel.Size = New System.Drawing.Size(632, 506)
        Me.GetSerialNumsOut_Fill_Panel.TabIndex = 0
        '
        '_GetSerialNumsOut_Toolbars_Dock_Area_Left
        '
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 20)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.Name = "_GetSerialNumsOut_Toolbars_Dock_Area_Left"
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 506)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_GetSerialNumsOut_Toolbars_Dock_Area_Right
        '
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(636, 20)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.Name = "_GetSerialNumsOut_Toolbars_Dock_Area_Right"
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 506)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_GetSerialNumsOut_Toolbars_Dock_Area_Top
        '
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.Name = "_GetSerialNumsOut_Toolbars_Dock_Area_Top"
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(640, 20)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_GetSerialNumsOut_Toolbars_Dock_Area_Bottom
        '
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 526)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.Name = "_GetSerialNumsOut_Toolbars_Dock_Area_Bottom"
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(640, 4)
        Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'GetSerialNumsOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(640, 530)
        Me.ControlBox = False
        Me.Controls.Add(Me.GetSerialNumsOut_Fill_Panel)
        Me.Controls.Add(Me._GetSerialNumsOut_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._GetSerialNumsOut_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._GetSerialNumsOut_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._GetSerialNumsOut_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "GetSerialNumsOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výběr sériových čísel"
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetSerialNumsOut_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstSerNums As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMnozstvi As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSklad As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPolozka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LblInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlBarCode1 As Core.ctlBarCode
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents GetSerialNumsOut_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _GetSerialNumsOut_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _GetSerialNumsOut_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _GetSerialNumsOut_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _GetSerialNumsOut_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea



End Class
