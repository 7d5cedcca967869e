' Used by its caller (Uzivatele.PersonalSetting frmNastaveni: Nacist(ID of the user), RingGroupsSettings):
' the PBX hunting groups a user sees, with their order; stored through Settings.User.PBX.VisibleRingGroups.
Public Class AX_UserVisibleRingGroupLines
    Inherits AX_UserVisiblePhoneLines

    Public Sub New()
        MyBase.New()
        iHuntingGroups = True
    End Sub

    Protected Overrides Function Vybrane(ByVal IDUzivatel As Integer) As List(Of String)
        Dim l As New List(Of String)
        Dim items As Core.Phone.PBX.VisibleRingGroupItems = Settings.User.PBX.VisibleRingGroups(IDUzivatel)
        For i As Integer = 1 To items.Count
            l.Add(items.Item(i).RingGroupNumber)
        Next
        Return l
    End Function

    Public ReadOnly Property RingGroupsSettings() As Core.Phone.PBX.VisibleRingGroupItems
        Get
            Dim items As New Core.Phone.PBX.VisibleRingGroupItems
            Dim poradi As Integer = 1
            For Each l As Linka In LstLinky.CheckedItems
                items.Add(New Core.Phone.PBX.VisibleRingGroupItem(l.Cislo, poradi))
                poradi += 1
            Next
            Return items
        End Get
    End Property
End Class
