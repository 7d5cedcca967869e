' Used by its caller (Uzivatele.PersonalSetting frmNastaveni: Nacist(ID of the user), ExtensionsSettings):
' the PBX extensions (NETCOM_PhoneLines) a user sees in the line list, with their order; stored through
' Settings.User.PBX.VisiblePhoneExtensions.
Imports System.Data.SqlClient

Public Class AX_UserVisiblePhoneLines
    Inherits System.Windows.Forms.UserControl

    Protected LstLinky As New CheckedListBox
    ''' <summary>
    ''' Decides which lines Nacist keeps: False keeps the lines that are not hunting groups, True
    ''' keeps only hunting groups.
    ''' </summary>
    Protected iHuntingGroups As Boolean = False

    Protected Class Linka
        Public Cislo As String
        Public Nazev As String
        Public Overrides Function ToString() As String
            Return Cislo & "  " & Nazev
        End Function
    End Class

    Public Sub New()
        LstLinky.Dock = DockStyle.Fill
        LstLinky.CheckOnClick = True
        Me.Controls.Add(LstLinky)
    End Sub

    ''' <summary>
    ''' Returns the numbers saved as visible for the user, read from a 1-based collection;
    ''' overriding it switches the source of the saved selection.
    ''' </summary>
    Protected Overridable Function Vybrane(ByVal IDUzivatel As Integer) As List(Of String)
        Dim l As New List(Of String)
        Dim items As Core.Phone.PBX.VisibleExtensionItems = Settings.User.PBX.VisiblePhoneExtensions(IDUzivatel)
        For i As Integer = 1 To items.Count
            l.Add(items.Item(i).ExtensionNumber)
        Next
        Return l
    End Function

    Public Sub Nacist(ByVal IDUzivatel As Integer)
        Dim vyb As List(Of String) = Vybrane(IDUzivatel)
        LstLinky.Items.Clear()
        ' Only lines of the PBX interface type currently in use are listed, always in Line_Num
        ' order, whatever order was saved.
        Dim cmd As New SqlCommand("SELECT ID, Line_Num, Line_Name FROM NETCOM_PhoneLines with (nolock) WHERE PBXType=@Typ ORDER BY Line_Num", NETCore.Database.Connection)
        cmd.Parameters.AddWithValue("@Typ", CInt(Setting.SettingForPBX.UsedPBXInterfaceType))
        Dim t As New DataTable
        t.Load(cmd.ExecuteReader)
        NETCore.Database.Close(cmd)
        For Each r As DataRow In t.Rows
            Dim JeSkupina As Boolean = (Core.Phone.UI.GetExtensionTypeByLineID(r("ID") & "") = hardware.PBX.PBXExtensionType.HuntingGroup)
            ' Drops lines whose kind does not match iHuntingGroups.
            If JeSkupina <> iHuntingGroups Then Continue For
            Dim l As New Linka
            l.Cislo = Trim(r("Line_Num") & "")
            l.Nazev = Trim(r("Line_Name") & "")
            ' The trimmed Line_Num is matched exactly against the saved numbers, so a saved number
            ' with different spacing or case stays unchecked.
            LstLinky.Items.Add(l, vyb.Contains(l.Cislo))
        Next
    End Sub

    Public ReadOnly Property ExtensionsSettings() As Core.Phone.PBX.VisibleExtensionItems
        Get
            Dim items As New Core.Phone.PBX.VisibleExtensionItems
            Dim poradi As Integer = 1
            ' CheckedItems follows list order, so the order numbers start at 1 in Line_Num order;
            ' for example, checking 105 and then 101 stores 101 as 1 and 105 as 2.
            For Each l As Linka In LstLinky.CheckedItems
                items.Add(New Core.Phone.PBX.VisibleExtensionItem(l.Cislo, poradi))
                poradi += 1
            Next
            Return items
        End Get
    End Property
End Class
