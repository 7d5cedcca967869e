' A control that selects one OEM cross-reference number and links it to a product. Searching by
' typed code or by product ID queries CROSS_Oem and CROSS_Connection. A single match is taken
' directly; several matches open Frm_Upresnit_Cross so the user can pick one. Setting IDCross
' refills the code box and manufacturer combo and switches the add, edit and delete buttons. Save
' finds or creates the OEM row for the typed code and selected manufacturer, then links it to the
' given product. iIDCross and iIDProdukt hold the current selection, with -1 meaning none.
Imports ADODB
Public Class Polozka_Cross
    ''' <summary>
    ''' -1 means nothing is selected; the IDCross setter uses this value to choose which buttons are
    ''' enabled.
    ''' </summary>
    Private iIDCross As Integer = -1
    ''' <summary>
    ''' Only the two search paths write this field; Save and Clear leave it at its last value.
    ''' </summary>
    Private iIDProdukt As Integer = -1
#Region "Events"
    ''' <summary>
    ''' Only btn_Hledat_Click raises this event. It fires even after a failed or cancelled search,
    ''' and then carries the previous IDs.
    ''' </summary>
    Public Event ev_IDCahnge(ByVal NewID As Integer, ByVal NewProductID As Integer)
#End Region
#Region "Properties"
    Public Property IDCross() As Integer
        Get
            Return iIDCross
        End Get
        Set(ByVal Value As Integer)
            iIDCross = Value
            ' The setter always reloads the display, even when the value has not changed. With -1
            ' it blanks the code and selects the first manufacturer.
            DoplnInformace(Value)
            If iIDCross <> -1 Then
                btn_Edit.Enabled = True
                Btn_Delete.Enabled = True
                BtnAdd.Enabled = False
            Else
                btn_Edit.Enabled = False
                Btn_Delete.Enabled = False
                BtnAdd.Enabled = True
            End If
        End Set
    End Property
#End Region
#Region "Private Member"
    ''' <summary>
    ''' A missing row is handled the same way as ID -1, so the display never keeps stale data from
    ''' an earlier record.
    ''' </summary>
    Private Sub DoplnInformace(ByVal ID As Integer)
        If ID = -1 Then
            txt_KodZbozi.Text = ""
            Me.NacistVyrobce(0)
            Exit Sub
        End If
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        rst.Open("SELECT * from CROSS_Oem where ID=" & ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            txt_KodZbozi.Text = Trim(rst.Fields("OEM_Cislo").Value & "")
            ' A NULL manufacturer becomes Val("") = 0, so NacistVyrobce selects an item with ID 0
            ' if one exists, otherwise the first item.
            Me.NacistVyrobce(Val(rst.Fields("ID_Vyrobce").Value & ""))
        Else
            txt_KodZbozi.Text = ""
            Me.NacistVyrobce(0)
        End If
        rst.Close()
        rst = Nothing
    End Sub
    ''' <summary>
    ''' -1 in both fields means no match, or the user cancelled.
    ''' </summary>
    Private Structure RetID
        Dim IDCross As Integer
        Dim IDProdukt As Integer
    End Structure
    ''' <summary>
    ''' This is a prefix search: "AB1" matches both "AB123" and "AB1X". Quotes are doubled so they
    ''' cannot end the literal. Because of the LEFT JOIN, an OEM row with no link gives ID_Produkt
    ''' 0, and an OEM linked to two products gives two rows.
    ''' </summary>
    Private Function Hledej(ByVal Cislo As String) As RetID
        Dim OutData As RetID
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        rst.Open("SELECT         dbo.CROSS_Oem.ID,                 dbo.CROSS_Connection.ID_Produkt," & _
                 "                dbo.CROSS_Oem.OEM_Cislo " & _
                 "FROM           dbo.CROSS_Oem  LEFT OUTER JOIN " & _
                 "                dbo.CROSS_Connection ON dbo.CROSS_Oem.ID =" & _
                 "                 dbo.CROSS_Connection.ID_OEM " & _
                 "WHERE          OEM_Cislo like '" & Replace(Cislo, "'", "''") & "%' ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            ' Only exactly one row is accepted directly; any other count goes to the selection
            ' dialog.
            If rst.RecordCount = 1 Then
                OutData.IDCross = Val(rst.Fields("ID").Value & "")
                OutData.IDProdukt = Val(rst.Fields("ID_Produkt").Value & "")
            Else
                OutData = Upresnit(Cislo)
            End If
        Else
            ' On no match, the user sees the localized message and both IDs are -1.
            MsgBox(Translator.LocalizedStringByKey("<LS:2320#>"), MsgBoxStyle.Information)
            OutData.IDCross = -1
            OutData.IDProdukt = -1
        End If
        rst.Close()
        rst = Nothing
        Hledej = OutData
    End Function
    ''' <summary>
    ''' The inner joins return only OEM numbers that are actually linked to this product, one row
    ''' per link.
    ''' </summary>
    Private Function Hledej(ByVal IDProdukt As Integer) As RetID
        Dim OutData As RetID
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        rst.Open("SELECT     dbo.CROSS_Oem.ID, " & _
            "            dbo.CROSS_Connection.ID_Produkt, " & _
            "            dbo.CROSS_Oem.OEM_Cislo, " & _
            "            dbo.std_Produkty.Kod_Zbozi, " & _
            "            dbo.std_Produkty.Nazev_Polozky " & _
            "FROM       dbo.std_Produkty INNER JOIN " & _
            "           dbo.CROSS_Connection ON dbo.std_Produkty.ID = " & _
            "           dbo.CROSS_Connection.ID_Produkt INNER JOIN " & _
            "           dbo.CROSS_Oem ON dbo.CROSS_Connection.ID_OEM = dbo.CROSS_Oem.ID " & _
            "WHERE      dbo.std_Produkty.ID=" & IDProdukt, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            If rst.RecordCount = 1 Then
                OutData.IDCross = Val(rst.Fields("ID").Value & "")
                OutData.IDProdukt = Val(rst.Fields("ID_Produkt").Value & "")
            Else
                OutData = Upresnit(IDProdukt)
            End If
        Else
            MsgBox(Translator.LocalizedStringByKey("<LS:2320#>"), MsgBoxStyle.Information)
            OutData.IDCross = -1
            OutData.IDProdukt = -1
        End If
        rst.Close()
        rst = Nothing
        Hledej = OutData
    End Function
    ''' <summary>
    ''' Reads the first selected grid row. A product ID that is blank or not positive becomes -1.
    ''' Any result other than OK gives -1 for both IDs.
    ''' </summary>
    Private Function Upresnit(ByVal Cislo As String) As RetID
        Dim frm As New Frm_Upresnit_Cross
        Dim Output As RetID
        frm.Nacist(Cislo)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Output.IDCross = CInt(frm.Grd.Selected.Rows(0).Cells("ID").Value & "")
            If Val(frm.Grd.Selected.Rows(0).Cells("ID_Produkt").Value & "") > 0 Then
                Output.IDProdukt = CInt(frm.Grd.Selected.Rows(0).Cells("ID_Produkt").Value)
            Else
                Output.IDProdukt = -1
            End If
        Else
            Output.IDCross = -1
            Output.IDProdukt = -1
        End If
        Upresnit = Output
    End Function
    ''' <summary>
    ''' Unlike the string version, ID_Produkt is converted directly, because the inner-join search
    ''' only lists linked rows.
    ''' </summary>
    Private Function Upresnit(ByVal IDProdukt As Integer) As RetID
        Dim frm As New Frm_Upresnit_Cross
        Dim Output As RetID
        frm.Nacist(IDProdukt)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Output.IDCross = CInt(frm.Grd.Selected.Rows(0).Cells("ID").Value & "")
            Output.IDProdukt = CInt(frm.Grd.Selected.Rows(0).Cells("ID_Produkt").Value & "")
        Else
            Output.IDCross = -1
            Output.IDProdukt = -1
        End If
        Upresnit = Output
    End Function
    Private Sub btn_Hledat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Hledat.Click
        Dim ret As RetID = Hledej(txt_KodZbozi.Text)
        ' The setter runs before iIDProdukt is stored, so the display has refreshed before the
        ' event reports the new pair.
        If ret.IDCross <> -1 Then
            IDCross = ret.IDCross
            iIDProdukt = ret.IDProdukt
        End If
        RaiseEvent ev_IDCahnge(iIDCross, iIDProdukt)
    End Sub
    ''' <summary>
    ''' Same lookup as the search button, but no event is raised and a miss leaves the current
    ''' selection unchanged.
    ''' </summary>
    Public Sub HledatProdukt(ByVal IDProdukt As Integer)
        Dim ret As RetID = Hledej(IDProdukt)
        If ret.IDCross <> -1 Then
            IDCross = ret.IDCross
            iIDProdukt = ret.IDProdukt
        End If
    End Sub
    Private Sub txt_KodZbozi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_KodZbozi.KeyPress
        ' Key code 13 is Enter, so pressing Enter runs the same search as the button.
        If Asc(e.KeyChar) = 13 Then ' hledani
            Call btn_Hledat_Click(sender, New System.EventArgs)
        End If
    End Sub
    Public Sub Clear()
        ' Goes through the setter so the fields and buttons reset together; iIDProdukt is kept.
        IDCross = -1
    End Sub
    ''' <summary>
    ''' Returns the trimmed Nazev for the ID, or "" when no row exists.
    ''' </summary>
    Private Function GetNazev(ByVal IDNazev As Integer) As String
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        rst.Open("SELECT * from SKLAD_CIS_Nazvy where ID=" & IDNazev, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            GetNazev = Trim(rst.Fields("Nazev").Value & "")
        Else
            GetNazev = ""
        End If
        rst.Close()
        rst = Nothing
    End Function
    ''' <summary>
    ''' An empty or blank code clears the control instead of saving. Otherwise an existing
    ''' product–OEM pair is reused, so saving twice adds no duplicate link.
    ''' </summary>
    Public Sub Save(ByVal IDProdukt As Integer)
        If Trim(txt_KodZbozi.Text) = "" Then
            Clear()
            Exit Sub
        End If
        Dim IDOem As Integer = GetIDOem()
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        rst.Open("SELECT * from CROSS_Connection WHERE      ID_Produkt=" & IDProdukt & " AND            ID_Oem=" & IDOem, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = True Then
            rst.Close()
            ' The new link is written into the row opened for the ID from NETCore.Database.NewID
            ' and stored with Update.
            rst.Open("SELECT * from CROSS_Connection  where ID=" & NETCore.Database.NewID("CROSS_Connection"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst.Fields("ID_Produkt").Value = IDProdukt
            rst.Fields("ID_Oem").Value = IDOem
            rst.Fields("ID_Import").Value = -333
            rst.Fields("ID_Level").Value = 0
            rst.Update()
        End If
        rst.Close()
        rst = Nothing
        ' Re-selects the saved OEM row, which reloads the code and manufacturer from the database.
        IDCross = IDOem
    End Sub
    ''' <summary>
    ''' Matches the whole typed code together with the selected manufacturer. The same code under a
    ''' different manufacturer leads to a new CROSS_Oem row, with the text copied into all three
    ''' OEM_Cislo fields.
    ''' </summary>
    Private Function GetIDOem() As Integer
        Dim rst As ADODB.Recordset
        rst = New ADODB.Recordset
        rst.Open("SELECT * from CROSS_Oem WHERE      OEM_Cislo like '" & Replace(txt_KodZbozi.Text, "'", "''") & "' AND " & _
            "           ID_Vyrobce=" & cbo_Vyrobce.SelectedItem.DataValue, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            GetIDOem = Val(rst.Fields("ID").Value & "")
        Else
            rst.Close()
            rst.Open("SELECT * from CROSS_Oem where ID=" & NETCore.Database.NewID("CROSS_Oem"), CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rst.Fields("OEM_Cislo").Value = txt_KodZbozi.Text
            rst.Fields("OEM_Cislo_EX1").Value = txt_KodZbozi.Text
            rst.Fields("OEM_Cislo_EX2").Value = txt_KodZbozi.Text
            rst.Fields("ID_Nazev").Value = -1
            rst.Fields("ID_Vyrobce").Value = cbo_Vyrobce.SelectedItem.DataValue
            rst.Fields("Nazev_2").Value = ""
            rst.Fields("Poznamka").Value = ""
            rst.Fields("ID_Import").Value = -333
            rst.Update()
            ' The ID is read back after Update, so the caller receives the key of the row just
            ' written.
            GetIDOem = Val(rst.Fields("ID").Value & "")
        End If
        rst.Close()
        rst = Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the list on every call, sorted by name, with blank names shown as "&lt;není&gt;".
    ''' It selects the item whose DataValue equals ID, otherwise the first item. When the table is
    ''' empty, setting index 0 fails and the Catch leaves an empty combo.
    ''' </summary>
    Public Sub NacistVyrobce(ByVal ID As Integer)
        Try
            Me.cbo_Vyrobce.ResetText()
        Catch
        End Try
        cbo_Vyrobce.Items.Clear()
        cbo_Vyrobce.Refresh()
        Try
            Dim rst As ADODB.Recordset
            rst = New ADODB.Recordset
            Dim i As Integer
            rst.Open("SELECT * from CROSS_Vyrobci order by Nazev ", CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rst.EOF
                If Trim(rst.Fields("Nazev").Value & "") = "" Then
                    cbo_Vyrobce.Items.Add(rst.Fields("ID").Value, "<není>")
                Else
                    cbo_Vyrobce.Items.Add(rst.Fields("ID").Value, Trim(rst.Fields("Nazev").Value & ""))
                End If
                rst.MoveNext()
            Loop
            rst.Close()
            rst = Nothing
            For i = 0 To cbo_Vyrobce.Items.Count - 1
                If cbo_Vyrobce.Items(i).DataValue = ID Then
                    cbo_Vyrobce.SelectedIndex = i
                    Exit Sub
                End If
            Next i
            cbo_Vyrobce.SelectedIndex = 0
        Catch
        End Try
    End Sub

    Private Sub clt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Every resize forces the height back to 22, so the control can only change width.
            Me.Height = 22
        Catch
        End Try
    End Sub
#End Region
End Class
