<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLevelLock2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLevelLock2))
        Me.btn1 = New Infragistics.Win.Misc.UltraButton
        Me.btn2 = New Infragistics.Win.Misc.UltraButton
        Me.btn3 = New Infragistics.Win.Misc.UltraButton
        Me.btn4 = New Infragistics.Win.Misc.UltraButton
        Me.btn5 = New Infragistics.Win.Misc.UltraButton
        Me.btn6 = New Infragistics.Win.Misc.UltraButton
        Me.btn7 = New Infragistics.Win.Misc.UltraButton
        Me.btn8 = New Infragistics.Win.Misc.UltraButton
        Me.pn1 = New System.Windows.Forms.Panel
        Me.pnInfo = New System.Windows.Forms.Panel
        Me.lblUser_1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblDate_1 = New Infragistics.Win.Misc.UltraLabel
        Me.pn2 = New System.Windows.Forms.Panel
        Me.lblDate_2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_2 = New Infragistics.Win.Misc.UltraLabel
        Me.pn3 = New System.Windows.Forms.Panel
        Me.lblDate_3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_3 = New Infragistics.Win.Misc.UltraLabel
        Me.pn4 = New System.Windows.Forms.Panel
        Me.lblDate_4 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_4 = New Infragistics.Win.Misc.UltraLabel
        Me.pn5 = New System.Windows.Forms.Panel
        Me.lblDate_5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_5 = New Infragistics.Win.Misc.UltraLabel
        Me.pn6 = New System.Windows.Forms.Panel
        Me.lblDate_6 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_6 = New Infragistics.Win.Misc.UltraLabel
        Me.pn7 = New System.Windows.Forms.Panel
        Me.lblDate_7 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_7 = New Infragistics.Win.Misc.UltraLabel
        Me.pn8 = New System.Windows.Forms.Panel
        Me.lblDate_8 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUser_8 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInfo = New Infragistics.Win.Misc.UltraLabel
        Me.UltraPictureBox8 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox7 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox6 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox5 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox4 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox3 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pn1.SuspendLayout()
        Me.pnInfo.SuspendLayout()
        Me.pn2.SuspendLayout()
        Me.pn3.SuspendLayout()
        Me.pn4.SuspendLayout()
        Me.pn5.SuspendLayout()
        Me.pn6.SuspendLayout()
        Me.pn7.SuspendLayout()
        Me.pn8.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn1
        '
        Appearance41.TextHAlignAsString = "Left"
        Me.btn1.Appearance = Appearance41
        Me.btn1.AutoSize = True
        Me.btn1.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn1.Location = New System.Drawing.Point(207, 1)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(65, 24)
        Me.btn1.TabIndex = 0
        Me.btn1.Text = "Zamknout"
        Me.btn1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn2
        '
        Appearance40.TextHAlignAsString = "Left"
        Me.btn2.Appearance = Appearance40
        Me.btn2.AutoSize = True
        Me.btn2.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn2.Location = New System.Drawing.Point(207, 1)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(65, 24)
        Me.btn2.TabIndex = 1
        Me.btn2.Text = "Zamknout"
        Me.btn2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn3
        '
        Appearance39.TextHAlignAsString = "Left"
        Me.btn3.Appearance = Appearance39
        Me.btn3.AutoSize = True
        Me.btn3.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn3.Location = New System.Drawing.Point(207, 1)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(65, 24)
        Me.btn3.TabIndex = 2
        Me.btn3.Text = "Zamknout"
        Me.btn3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn4
        '
        Appearance38.TextHAlignAsString = "Left"
        Me.btn4.Appearance = Appearance38
        Me.btn4.AutoSize = True
        Me.btn4.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn4.Location = New System.Drawing.Point(207, 1)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(65, 24)
        Me.btn4.TabIndex = 3
        Me.btn4.Text = "Zamknout"
        Me.btn4.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn5
        '
        Appearance37.TextHAlignAsString = "Left"
        Me.btn5.Appearance = Appearance37
        Me.btn5.AutoSize = True
        Me.btn5.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn5.Location = New System.Drawing.Point(207, 1)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(65, 24)
        Me.btn5.TabIndex = 4
        Me.btn5.Text = "Zamknout"
        Me.btn5.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn6
        '
        Appearance36.TextHAlignAsString = "Left"
        Me.btn6.Appearance = Appearance36
        Me.btn6.AutoSize = True
        Me.btn6.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn6.Location = New System.Drawing.Point(207, 1)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(65, 24)
        Me.btn6.TabIndex = 5
        Me.btn6.Text = "Zamknout"
        Me.btn6.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn7
        '
        Appearance33.TextHAlignAsString = "Left"
        Me.btn7.Appearance = Appearance33
        Me.btn7.AutoSize = True
        Me.btn7.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn7.Location = New System.Drawing.Point(207, 1)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(65, 24)
        Me.btn7.TabIndex = 6
        Me.btn7.Text = "Zamknout"
        Me.btn7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btn8
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.btn8.Appearance = Appearance2
        Me.btn8.AutoSize = True
        Me.btn8.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn8.Location = New System.Drawing.Point(207, 1)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(65, 24)
        Me.btn8.TabIndex = 7
        Me.btn8.Text = "Zamknout"
        Me.btn8.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'pn1
        '
        Me.pn1.Controls.Add(Me.lblDate_1)
        Me.pn1.Controls.Add(Me.lblUser_1)
        Me.pn1.Controls.Add(Me.btn1)
        Me.pn1.Controls.Add(Me.UltraPictureBox1)
        Me.pn1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn1.Location = New System.Drawing.Point(0, 15)
        Me.pn1.Name = "pn1"
        Me.pn1.Padding = New System.Windows.Forms.Padding(1)
        Me.pn1.Size = New System.Drawing.Size(273, 26)
        Me.pn1.TabIndex = 9
        '
        'pnInfo
        '
        Me.pnInfo.Controls.Add(Me.lblInfo)
        Me.pnInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.Size = New System.Drawing.Size(273, 15)
        Me.pnInfo.TabIndex = 10
        '
        'lblUser_1
        '
        Appearance35.FontData.BoldAsString = "False"
        Appearance35.FontData.SizeInPoints = 7.0!
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_1.Appearance = Appearance35
        Me.lblUser_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_1.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_1.Name = "lblUser_1"
        Me.lblUser_1.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_1.TabIndex = 1
        Me.lblUser_1.Text = "Petr Svoboda"
        '
        'lblDate_1
        '
        Appearance4.FontData.SizeInPoints = 7.0!
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_1.Appearance = Appearance4
        Me.lblDate_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_1.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_1.Name = "lblDate_1"
        Me.lblDate_1.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_1.TabIndex = 2
        Me.lblDate_1.Text = "25.05.2008 16:01"
        '
        'pn2
        '
        Me.pn2.Controls.Add(Me.lblDate_2)
        Me.pn2.Controls.Add(Me.lblUser_2)
        Me.pn2.Controls.Add(Me.UltraPictureBox2)
        Me.pn2.Controls.Add(Me.btn2)
        Me.pn2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn2.Location = New System.Drawing.Point(0, 41)
        Me.pn2.Name = "pn2"
        Me.pn2.Padding = New System.Windows.Forms.Padding(1)
        Me.pn2.Size = New System.Drawing.Size(273, 26)
        Me.pn2.TabIndex = 11
        '
        'lblDate_2
        '
        Appearance9.FontData.SizeInPoints = 7.0!
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_2.Appearance = Appearance9
        Me.lblDate_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_2.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_2.Name = "lblDate_2"
        Me.lblDate_2.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_2.TabIndex = 2
        Me.lblDate_2.Text = "25.05.2008 16:01"
        '
        'lblUser_2
        '
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.SizeInPoints = 7.0!
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_2.Appearance = Appearance10
        Me.lblUser_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_2.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_2.Name = "lblUser_2"
        Me.lblUser_2.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_2.TabIndex = 1
        Me.lblUser_2.Text = "Petr Svoboda"
        '
        'pn3
        '
        Me.pn3.Controls.Add(Me.lblDate_3)
        Me.pn3.Controls.Add(Me.lblUser_3)
        Me.pn3.Controls.Add(Me.UltraPictureBox3)
        Me.pn3.Controls.Add(Me.btn3)
        Me.pn3.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn3.Location = New System.Drawing.Point(0, 67)
        Me.pn3.Name = "pn3"
        Me.pn3.Padding = New System.Windows.Forms.Padding(1)
        Me.pn3.Size = New System.Drawing.Size(273, 26)
        Me.pn3.TabIndex = 12
        '
        'lblDate_3
        '
        Appearance11.FontData.SizeInPoints = 7.0!
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_3.Appearance = Appearance11
        Me.lblDate_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_3.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_3.Name = "lblDate_3"
        Me.lblDate_3.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_3.TabIndex = 2
        Me.lblDate_3.Text = "25.05.2008 16:01"
        '
        'lblUser_3
        '
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.SizeInPoints = 7.0!
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_3.Appearance = Appearance13
        Me.lblUser_3.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_3.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_3.Name = "lblUser_3"
        Me.lblUser_3.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_3.TabIndex = 1
        Me.lblUser_3.Text = "Petr Svoboda"
        '
        'pn4
        '
        Me.pn4.Controls.Add(Me.lblDate_4)
        Me.pn4.Controls.Add(Me.lblUser_4)
        Me.pn4.Controls.Add(Me.UltraPictureBox4)
        Me.pn4.Controls.Add(Me.btn4)
        Me.pn4.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn4.Location = New System.Drawing.Point(0, 93)
        Me.pn4.Name = "pn4"
        Me.pn4.Padding = New System.Windows.Forms.Padding(1)
        Me.pn4.Size = New System.Drawing.Size(273, 26)
        Me.pn4.TabIndex = 13
        '
        'lblDate_4
        '
        Appearance15.FontData.SizeInPoints = 7.0!
        Appearance15.ForeColor = System.Drawing.Color.Gray
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_4.Appearance = Appearance15
        Me.lblDate_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_4.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_4.Name = "lblDate_4"
        Me.lblDate_4.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_4.TabIndex = 2
        Me.lblDate_4.Text = "25.05.2008 16:01"
        '
        'lblUser_4
        '
        Appearance16.FontData.SizeInPoints = 7.0!
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_4.Appearance = Appearance16
        Me.lblUser_4.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_4.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_4.Name = "lblUser_4"
        Me.lblUser_4.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_4.TabIndex = 1
        Me.lblUser_4.Text = "Petr Svoboda"
        '
        'pn5
        '
        Me.pn5.Controls.Add(Me.lblDate_5)
        Me.pn5.Controls.Add(Me.lblUser_5)
        Me.pn5.Controls.Add(Me.UltraPictureBox5)
        Me.pn5.Controls.Add(Me.btn5)
        Me.pn5.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn5.Location = New System.Drawing.Point(0, 119)
        Me.pn5.Name = "pn5"
        Me.pn5.Padding = New System.Windows.Forms.Padding(1)
        Me.pn5.Size = New System.Drawing.Size(273, 26)
        Me.pn5.TabIndex = 14
        '
        'lblDate_5
        '
        Appearance18.FontData.SizeInPoints = 7.0!
        Appearance18.ForeColor = System.Drawing.Color.Gray
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_5.Appearance = Appearance18
        Me.lblDate_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_5.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_5.Name = "lblDate_5"
        Me.lblDate_5.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_5.TabIndex = 2
        Me.lblDate_5.Text = "25.05.2008 16:01"
        '
        'lblUser_5
        '
        Appearance34.FontData.SizeInPoints = 7.0!
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_5.Appearance = Appearance34
        Me.lblUser_5.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_5.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_5.Name = "lblUser_5"
        Me.lblUser_5.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_5.TabIndex = 1
        Me.lblUser_5.Text = "Petr Svoboda"
        '
        'pn6
        '
        Me.pn6.Controls.Add(Me.lblDate_6)
        Me.pn6.Controls.Add(Me.lblUser_6)
        Me.pn6.Controls.Add(Me.UltraPictureBox6)
        Me.pn6.Controls.Add(Me.btn6)
        Me.pn6.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn6.Location = New System.Drawing.Point(0, 145)
        Me.pn6.Name = "pn6"
        Me.pn6.Padding = New System.Windows.Forms.Padding(1)
        Me.pn6.Size = New System.Drawing.Size(273, 26)
        Me.pn6.TabIndex = 15
        '
        'lblDate_6
        '
        Appearance1.FontData.SizeInPoints = 7.0!
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Appearance1.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_6.Appearance = Appearance1
        Me.lblDate_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_6.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_6.Name = "lblDate_6"
        Me.lblDate_6.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_6.TabIndex = 2
        Me.lblDate_6.Text = "25.05.2008 16:01"
        '
        'lblUser_6
        '
        Appearance6.FontData.SizeInPoints = 7.0!
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_6.Appearance = Appearance6
        Me.lblUser_6.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_6.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_6.Name = "lblUser_6"
        Me.lblUser_6.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_6.TabIndex = 1
        Me.lblUser_6.Text = "Petr Svoboda"
        '
        'pn7
        '
        Me.pn7.Controls.Add(Me.lblDate_7)
        Me.pn7.Controls.Add(Me.lblUser_7)
        Me.pn7.Controls.Add(Me.UltraPictureBox7)
        Me.pn7.Controls.Add(Me.btn7)
        Me.pn7.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn7.Location = New System.Drawing.Point(0, 171)
        Me.pn7.Name = "pn7"
        Me.pn7.Padding = New System.Windows.Forms.Padding(1)
        Me.pn7.Size = New System.Drawing.Size(273, 26)
        Me.pn7.TabIndex = 16
        '
        'lblDate_7
        '
        Appearance7.FontData.SizeInPoints = 7.0!
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_7.Appearance = Appearance7
        Me.lblDate_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_7.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_7.Name = "lblDate_7"
        Me.lblDate_7.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_7.TabIndex = 2
        Me.lblDate_7.Text = "25.05.2008 16:01"
        '
        'lblUser_7
        '
        Appearance8.FontData.SizeInPoints = 7.0!
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_7.Appearance = Appearance8
        Me.lblUser_7.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_7.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_7.Name = "lblUser_7"
        Me.lblUser_7.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_7.TabIndex = 1
        Me.lblUser_7.Text = "Petr Svoboda"
        '
        'pn8
        '
        Me.pn8.Controls.Add(Me.lblDate_8)
        Me.pn8.Controls.Add(Me.lblUser_8)
        Me.pn8.Controls.Add(Me.UltraPictureBox8)
        Me.pn8.Controls.Add(Me.btn8)
        Me.pn8.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn8.Location = New System.Drawing.Point(0, 197)
        Me.pn8.Name = "pn8"
        Me.pn8.Padding = New System.Windows.Forms.Padding(1)
        Me.pn8.Size = New System.Drawing.Size(273, 26)
        Me.pn8.TabIndex = 17
        '
        'lblDate_8
        '
        Appearance14.FontData.SizeInPoints = 7.0!
        Appearance14.ForeColor = System.Drawing.Color.Gray
        Appearance14.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDate_8.Appearance = Appearance14
        Me.lblDate_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate_8.Location = New System.Drawing.Point(19, 13)
        Me.lblDate_8.Name = "lblDate_8"
        Me.lblDate_8.Size = New System.Drawing.Size(188, 12)
        Me.lblDate_8.TabIndex = 2
        Me.lblDate_8.Text = "25.05.2008 16:01"
        '
        'lblUser_8
        '
        Appearance17.FontData.SizeInPoints = 7.0!
        Appearance17.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblUser_8.Appearance = Appearance17
        Me.lblUser_8.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser_8.Location = New System.Drawing.Point(19, 1)
        Me.lblUser_8.Name = "lblUser_8"
        Me.lblUser_8.Size = New System.Drawing.Size(188, 12)
        Me.lblUser_8.TabIndex = 1
        Me.lblUser_8.Text = "Petr Svoboda"
        '
        'lblInfo
        '
        Appearance19.FontData.SizeInPoints = 7.0!
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblInfo.Appearance = Appearance19
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(273, 15)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "---"
        '
        'UltraPictureBox8
        '
        Me.UltraPictureBox8.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox8.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox8.Image = CType(resources.GetObject("UltraPictureBox8.Image"), Object)
        Me.UltraPictureBox8.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox8.Name = "UltraPictureBox8"
        Me.UltraPictureBox8.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox8.TabIndex = 3
        '
        'UltraPictureBox7
        '
        Me.UltraPictureBox7.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox7.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox7.Image = CType(resources.GetObject("UltraPictureBox7.Image"), Object)
        Me.UltraPictureBox7.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox7.Name = "UltraPictureBox7"
        Me.UltraPictureBox7.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox7.TabIndex = 3
        '
        'UltraPictureBox6
        '
        Me.UltraPictureBox6.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox6.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox6.Image = CType(resources.GetObject("UltraPictureBox6.Image"), Object)
        Me.UltraPictureBox6.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox6.Name = "UltraPictureBox6"
        Me.UltraPictureBox6.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox6.TabIndex = 3
        '
        'UltraPictureBox5
        '
        Me.UltraPictureBox5.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox5.Image = CType(resources.GetObject("UltraPictureBox5.Image"), Object)
        Me.UltraPictureBox5.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox5.Name = "UltraPictureBox5"
        Me.UltraPictureBox5.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox5.TabIndex = 3
        '
        'UltraPictureBox4
        '
        Me.UltraPictureBox4.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox4.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox4.Image = CType(resources.GetObject("UltraPictureBox4.Image"), Object)
        Me.UltraPictureBox4.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox4.Name = "UltraPictureBox4"
        Me.UltraPictureBox4.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox4.TabIndex = 3
        '
        'UltraPictureBox3
        '
        Me.UltraPictureBox3.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox3.Image = CType(resources.GetObject("UltraPictureBox3.Image"), Object)
        Me.UltraPictureBox3.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox3.Name = "UltraPictureBox3"
        Me.UltraPictureBox3.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox3.TabIndex = 3
        '
        'UltraPictureBox2
        '
        Me.UltraPictureBox2.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox2.Image = CType(resources.GetObject("UltraPictureBox2.Image"), Object)
        Me.UltraPictureBox2.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox2.Name = "UltraPictureBox2"
        Me.UltraPictureBox2.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox2.TabIndex = 3
        '
        'UltraPictureBox1
        '
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPictureBox1.Image = CType(resources.GetObject("UltraPictureBox1.Image"), Object)
        Me.UltraPictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(18, 24)
        Me.UltraPictureBox1.TabIndex = 3
        '
        'ctlLevelLock2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pn8)
        Me.Controls.Add(Me.pn7)
        Me.Controls.Add(Me.pn6)
        Me.Controls.Add(Me.pn5)
        Me.Controls.Add(Me.pn4)
        Me.Controls.Add(Me.pn3)
        Me.Controls.Add(Me.pn2)
        Me.Controls.Add(Me.pn1)
        Me.Controls.Add(Me.pnInfo)
        Me.Name = "ctlLevelLock2"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Size = New System.Drawing.Size(273, 250)
        Me.pn1.ResumeLayout(False)
        Me.pn1.PerformLayout()
        Me.pnInfo.ResumeLayout(False)
        Me.pn2.ResumeLayout(False)
        Me.pn2.PerformLayout()
        Me.pn3.ResumeLayout(False)
        Me.pn3.PerformLayout()
        Me.pn4.ResumeLayout(False)
        Me.pn4.PerformLayout()
        Me.pn5.ResumeLayout(False)
        Me.pn5.PerformLayout()
        Me.pn6.ResumeLayout(False)
        Me.pn6.PerformLayout()
        Me.pn7.ResumeLayout(False)
        Me.pn7.PerformLayout()
        Me.pn8.ResumeLayout(False)
        Me.pn8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn8 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pn1 As System.Windows.Forms.Panel
    Friend WithEvents pnInfo As System.Windows.Forms.Panel
    Friend WithEvents lblDate_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn2 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn3 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox3 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn4 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox4 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn5 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox5 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn6 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox6 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn7 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox7 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pn8 As System.Windows.Forms.Panel
    Friend WithEvents lblDate_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox8 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblInfo As Infragistics.Win.Misc.UltraLabel

End Class
