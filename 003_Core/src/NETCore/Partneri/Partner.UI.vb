' Used by its callers (frmCopyDokladOptions2.vb, NETCore/Partneri/AX/SeznamPartneri.vb,
' Setting/Forms/SetDorvonia.vb, Setting/Forms/SetAutoPartner.vb, frmCopyPriceSetting.vb, ctlPhoneLine.vb,
' Synaptic_Phone_LineDetail.vb): Partner.GetNew gives an object whose Add/Open/List/ShowPriceSetting
' forward to the partner screens the program plugs in with SetNew (IxlezaInterfaceClass_Partner.iInterfaceClass),
' like Core's other GetNew/SetNew pairs; NazevProvozovny is the name of a branch (a SYSTEM_Kontakty row).
Namespace NETCore.Partneri
    Partial Public Class Partner

        Public Shared ReadOnly Property GetNew() As Partner
            Get
                Return New Partner()
            End Get
        End Property

        Public Shared Sub SetNew(ByVal InterfaceClass As Object)
            IxlezaInterfaceClass_Partner.iInterfaceClass = InterfaceClass
        End Sub

        Private Shared ReadOnly Property Obrazovky() As Object
            Get
                If IxlezaInterfaceClass_Partner.iInterfaceClass Is Nothing Then
                    Throw New InvalidOperationException("Partner screens are not set (Partner.SetNew).")
                End If
                Return IxlezaInterfaceClass_Partner.iInterfaceClass
            End Get
        End Property

        Public Function Add(ByVal SourceListHandle As String) As Integer
            Return Obrazovky.Add(SourceListHandle)
        End Function

        Public Function Open(ByVal ID As Integer, ByVal SourceListHandle As String) As Boolean
            Return Obrazovky.Open(ID, SourceListHandle)
        End Function

        ''' <summary>The partner picker; the chosen partner's ID, or below 1 when none was chosen.</summary>
        Public Function List() As Integer
            Return Obrazovky.List()
        End Function

        Public Function List(ByVal HledanyText As String) As Integer
            Return Obrazovky.List(HledanyText)
        End Function

        Public Sub ShowPriceSetting(ByVal IDpartner As Integer)
            Obrazovky.ShowPriceSetting(IDpartner)
        End Sub

        Public Shared Function NazevProvozovny(ByVal IDProvozovna As Integer) As String
            Return Nazev(IDProvozovna)
        End Function

    End Class
End Namespace
