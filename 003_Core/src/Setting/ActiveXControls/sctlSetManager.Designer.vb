Namespace Setting.ActiveXControls
Partial Class sctlSetManager : Inherits UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChkPolozkaKosiku As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChkPolozkaKosiku = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.SuspendLayout()
        '
        'ChkPolozkaKosiku
        '
        Me.ChkPolozkaKosiku.Location = New System.Drawing.Point(14, 18)
        Me.ChkPolozkaKosiku.Name = "ChkPolozkaKosiku"
        Me.ChkPolozkaKosiku.Size = New System.Drawing.Size(254, 20)
        Me.ChkPolozkaKosiku.TabIndex = 287
        Me.ChkPolozkaKosiku.Tag = "<LS:1559#>"
        Me.ChkPolozkaKosiku.Text = "Při zadání položky do košíku nabídnout akci :"
        '
        'sctlSetManager
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ChkPolozkaKosiku)
        Me.Name = "sctlSetManager"
        Me.Size = New System.Drawing.Size(668, 418)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
