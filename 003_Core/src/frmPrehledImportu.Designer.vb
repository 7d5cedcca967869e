<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrehledImportu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrehledImportu))
        Me.CtlPrehledImportu1 = New Core.ctlPrehledImportu()
        Me.IxlezaCaption1 = New Core.IxlezaCaption()
        Me.SuspendLayout()
        '
        'CtlPrehledImportu1
        '
        Me.CtlPrehledImportu1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlPrehledImportu1.Location = New System.Drawing.Point(0, 48)
        Me.CtlPrehledImportu1.Name = "CtlPrehledImportu1"
        Me.CtlPrehledImportu1.Size = New System.Drawing.Size(826, 450)
        Me.CtlPrehledImportu1.TabIndex = 0
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Přehled obecných importů dat"
        Me.IxlezaCaption1.DateFrom = New Date(2012, 6, 27, 21, 10, 12, 909)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 6, 27, 21, 10, 12, 909)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = resources.GetString("IxlezaCaption1.Description")
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.GridLayout.Grid = Nothing
        Me.IxlezaCaption1.GridLayout.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.IxlezaCaption1.GridLayout.HiddenColumns = ""
        Me.IxlezaCaption1.Image = My.Resources.Resources.Import_24
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(826, 48)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 255
        Me.IxlezaCaption1.TOPValue = Core.IxlezaCaption.TopSelectEnum.v5000
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = True
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'frmPrehledImportu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(826, 498)
        Me.Controls.Add(Me.CtlPrehledImportu1)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Name = "frmPrehledImportu"
        Me.Text = "Přehled obecných importů dat"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlPrehledImportu1 As Core.ctlPrehledImportu
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
End Class
