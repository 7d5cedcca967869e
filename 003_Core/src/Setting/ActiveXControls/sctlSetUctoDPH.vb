Namespace Setting.ActiveXControls
Public Class sctlSetUctoDPH

   Public ReadOnly Property AllowSave As Boolean
      Get
         ' Always False: this page never offers anything to save.
         Return False
      End Get
   End Property

   Public Event SettingChange()
   Private iSettingChange As Boolean = False


   Public ReadOnly Property SettingChanged As Boolean
      Get

         Return iSettingChange
      End Get
   End Property

   ''' <summary>
   ''' Reloads all three tabs, including hidden ones.
   ''' </summary>
   Public Sub LoadSetting()
      Me.DphCleneni1.Nacist()
      Me.DphSazby1.Nacist()
      Me.SctlDPHPrirazeni1.Nacist()
   End Sub

   Public Sub New()
      ' This call is required by the designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.

   End Sub

End Class
End Namespace
