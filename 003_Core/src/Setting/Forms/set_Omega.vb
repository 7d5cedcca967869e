' Settings form whose constructor loads its PBX control for the OmegaXapi interface type.
Namespace Setting.Forms
Public Class set_Omega

    Public Sub New()
        InitializeComponent()

        ' Must follow InitializeComponent, which creates this control.
        Me.AX_PBXPobocky1.Nacist(Core.hardware.PBX.PBXInterfaceType.OmegaXapi)

    End Sub

End Class
End Namespace
