Namespace Setting.Forms
    ''' <summary>
    ''' Used by its caller (Setting sctlSetFiskalniModul): the FM520 fiscal module's settings of this
    ''' workstation in a dialog, i.e. the sctlSetFM520 panel in FrmSetFiskalniModul.
    ''' </summary>
    Public Class FrmSetFM520
        Inherits FrmSetFiskalniModul

        Public Sub New()
            MyBase.New(New Setting.ActiveXControls.sctlSetFM520(), "Nastavení fiskálního modulu FM520")
        End Sub
    End Class
End Namespace
