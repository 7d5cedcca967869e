<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddTecDocBrand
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
    Me.btnOK = New Infragistics.Win.Misc.UltraButton
    Me.btnCancel = New Infragistics.Win.Misc.UltraButton
    Me.pnButtons = New System.Windows.Forms.Panel
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtTecDocName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.txtTecDocID = New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Me.pnButtons.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    CType(Me.txtTecDocName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTecDocID, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnOK
    '
    Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007SquareButton
    Me.btnOK.Location = New System.Drawing.Point(3, 3)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(67, 23)
    Me.btnOK.TabIndex = 14
    Me.btnOK.Tag = "<LS:2947#>"
    Me.btnOK.Text = "OK"
    '
    'btnCancel
    '
    Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007SquareButton
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(76, 3)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(67, 23)
    Me.btnCancel.TabIndex = 15
    Me.btnCancel.Tag = "<LS:2948#>"
    Me.btnCancel.Text = "Storno"
    '
    'pnButtons
    '
    Me.pnButtons.BackColor = System.Drawing.Color.WhiteSmoke
    Me.pnButtons.Controls.Add(Me.TableLayoutPanel1)
    Me.pnButtons.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnButtons.Location = New System.Drawing.Point(0, 77)
    Me.pnButtons.Name = "pnButtons"
    Me.pnButtons.Size = New System.Drawing.Size(350, 55)
    Me.pnButtons.TabIndex = 249
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(195, 18)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label1.Location = New System.Drawing.Point(41, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(73, 13)
    Me.Label1.TabIndex = 250
    Me.Label1.Tag = "<LS:2945#>"
    Me.Label1.Text = "TecDoc ID:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label2.Location = New System.Drawing.Point(13, 38)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(101, 13)
    Me.Label2.TabIndex = 251
    Me.Label2.Tag = "<LS:2946#>"
    Me.Label2.Text = "TecDoc značka:"
    '
    'txtTecDocName
    '
    Me.txtTecDocName.Location = New System.Drawing.Point(130, 38)
    Me.txtTecDocName.Name = "txtTecDocName"
    Me.txtTecDocName.Size = New System.Drawing.Size(211, 21)
    Me.txtTecDocName.TabIndex = 252
    '
    'txtTecDocID
    '
    Me.txtTecDocID.Location = New System.Drawing.Point(130, 9)
    Me.txtTecDocID.Name = "txtTecDocID"
    Me.txtTecDocID.Size = New System.Drawing.Size(211, 21)
    Me.txtTecDocID.TabIndex = 253
    '
    'AddTecDocBrand
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(350, 132)
    Me.Controls.Add(Me.txtTecDocID)
    Me.Controls.Add(Me.txtTecDocName)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.pnButtons)
    Me.Name = "AddTecDocBrand"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Přidat TecDoc značku "
    Me.pnButtons.ResumeLayout(False)
    Me.TableLayoutPanel1.ResumeLayout(False)
    CType(Me.txtTecDocName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTecDocID, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
  Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
  Friend WithEvents pnButtons As System.Windows.Forms.Panel
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtTecDocName As Infragistics.Win.UltraWinEditors.UltraTextEditor
  Friend WithEvents txtTecDocID As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
