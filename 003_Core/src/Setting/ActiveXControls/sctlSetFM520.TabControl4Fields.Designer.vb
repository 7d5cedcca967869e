Namespace Setting.ActiveXControls
Partial Public Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl


#Region "Deklarace"
    ''' <summary>
    ''' Private fields are reachable only inside this class, including its other Partial parts.
    ''' Friend fields can be read and set from anywhere in the assembly, so renaming a Friend field
    ''' or changing its type can break code outside this class.
    ''' </summary>
    Private WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Private WithEvents Label58 As System.Windows.Forms.Label
    Private WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' These combo editors are Private while the editors around them are Friend, so code outside
    ''' this class cannot read their selection through the fields.
    ''' </summary>
    Private WithEvents UltraComboEditor13 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents Label60 As System.Windows.Forms.Label
    Private WithEvents UltraComboEditor14 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents Label61 As System.Windows.Forms.Label
    Private WithEvents UltraComboEditor15 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents Label62 As System.Windows.Forms.Label
    Private WithEvents Label63 As System.Windows.Forms.Label
    Private WithEvents UltraComboEditor16 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents Label64 As System.Windows.Forms.Label
    Private WithEvents UltraComboEditor17 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents UltraComboEditor18 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Private WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Private WithEvents Label65 As System.Windows.Forms.Label
    Private WithEvents Label66 As System.Windows.Forms.Label
    Private WithEvents Label67 As System.Windows.Forms.Label
    Private WithEvents Label68 As System.Windows.Forms.Label
    Private WithEvents Label69 As System.Windows.Forms.Label
    Private WithEvents Label70 As System.Windows.Forms.Label
    Private WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Private WithEvents Label71 As System.Windows.Forms.Label
    Private WithEvents Label72 As System.Windows.Forms.Label
    Private WithEvents Label73 As System.Windows.Forms.Label
    Private WithEvents Label74 As System.Windows.Forms.Label
    Private WithEvents Label75 As System.Windows.Forms.Label
    Private WithEvents Label76 As System.Windows.Forms.Label


#End Region

End Class
End Namespace
