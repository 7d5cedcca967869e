' Holds the designer side of a Windows Forms dialog: it declares the Infragistics numeric and
' combo editors, a panel and two buttons as fields, and releases the designer's component
' container when the form is disposed.
Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class addMzdaPolozka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing is True) and
            ' only if the container exists; during finalization they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events with Handles clauses.
    ''' </summary>
    Friend WithEvents nmPodminkaNarustZiskuObdobi_Od As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cboOperator1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboSmerZisk As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboSmerObrat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nmPodminkaNarustZiskuObdobi_Do As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmPodminkaNarustObratuObdobi_Do As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraButton2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton

    'ID mzdové položky
    'ID položky skupiny

End Class
End Namespace
