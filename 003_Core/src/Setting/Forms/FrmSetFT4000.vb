Namespace Setting.Forms
    ''' <summary>
    ''' Used by its caller (Setting sctlSetFiskalniModul): the FT4000 fiscal module's settings of this
    ''' workstation in a dialog, i.e. the sctlSetFT4000 panel in FrmSetFiskalniModul.
    ''' </summary>
    Public Class FrmSetFT4000
        Inherits FrmSetFiskalniModul

        Public Sub New()
            MyBase.New(New Setting.ActiveXControls.sctlSetFT4000(), "Nastavení fiskálního modulu FT4000")
        End Sub
    End Class
End Namespace
