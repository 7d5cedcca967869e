<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStrukturaSkladu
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Sklad_Struktura1 = New Core.Sklad_Struktura
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.FrmStrukturaSkladu_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.FrmStrukturaSkladu_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Sklad_Struktura1
        '
        Me.Sklad_Struktura1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sklad_Struktura1.Location = New System.Drawing.Point(3, 3)
        Me.Sklad_Struktura1.Name = "Sklad_Struktura1"
        Me.Sklad_Struktura1.Size = New System.Drawing.Size(1035, 553)
        Me.Sklad_Struktura1.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(691, 425)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(691, 425)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(691, 425)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(691, 425)
        '
        'FrmStrukturaSkladu_Fill_Panel
        '
        Me.FrmStrukturaSkladu_Fill_Panel.BackColor = System.Drawing.Color.White
        Me.FrmStrukturaSkladu_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.FrmStrukturaSkladu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmStrukturaSkladu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmStrukturaSkladu_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.FrmStrukturaSkladu_Fill_Panel.Name = "FrmStrukturaSkladu_Fill_Panel"
        Me.FrmStrukturaSkladu_Fill_Panel.Padding = New System.Windows.Forms.Padding(15)
        Me.FrmStrukturaSkladu_Fill_Panel.Size = New System.Drawing.Size(1071, 589)
        Me.FrmStrukturaSkladu_Fill_Panel.TabIndex = 0
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(691, 425)
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.LightGray
        Appearance1.BorderColor2 = System.Drawing.Color.Silver
        Appearance1.BorderColor3DBase = System.Drawing.Color.LightGray
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularButtonPressed
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance14
        Me.UltraGroupBox1.ContentPadding.Top = 3
        Me.UltraGroupBox1.Controls.Add(Me.Sklad_Struktura1)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(15, 15)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(1041, 559)
        Me.UltraGroupBox1.TabIndex = 417
        Me.UltraGroupBox1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraGroupBox1.UseAppStyling = True
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2013
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Struktura skladu"
        Me.AxCaption1.Description = "Zde najedte editor k vytváření a úpravě struktury skladu. Můžete zde přidávat, o" & _
            "debírat, přesouvat a měnit produktové skupiny, podskupiny, sortimenty a názvy."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Folders_Settings
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(1071, 75)
        Me.AxCaption1.TabIndex = 364
        '
        'FrmStrukturaSkladu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1071, 664)
        Me.Controls.Add(Me.FrmStrukturaSkladu_Fill_Panel)
        Me.Controls.Add(Me.AxCaption1)
        Me.Name = "FrmStrukturaSkladu"
        Me.Text = "Struktura skladu"
        Me.FrmStrukturaSkladu_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Sklad_Struktura1 As Core.Sklad_Struktura
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents FrmStrukturaSkladu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
End Class
