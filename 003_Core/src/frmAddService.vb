' A dialog lets the user check services and adds each checked one as a line item to an issued
' document or to a delivery note, identified by the ID passed to the constructor. The constructor
' finds the document's customer and builds a caption, then fills the service list for that
' customer. The toolbar fills the list again after a new service card is added or on the other
' toolbar key. Items are written only while the form closes with an OK result.
Imports Core.NETCore.Doklady
Imports Infragistics.Win.UltraWinToolbars

Public Class frmAddService

    Enum DocumentType
        Invoice = 1
        DeliveryNote = 2
    End Enum

    Private iID As Integer = -1
    Private iIDPartner As Integer = -1
    ''' <summary>
    ''' Chooses which backend builds the caption and which one receives the new items when the form
    ''' closes.
    ''' </summary>
    Private iDocType As DocumentType = DocumentType.Invoice

    Public Sub New(ByVal ID As Integer, Type As DocumentType)
        InitializeComponent()
        iID = ID
        iDocType = Type
        Select Case Type
            Case DocumentType.Invoice
                iIDPartner = NETCore.Doklady.Vydane.Doklad.IDOdberatel(ID)
                ' The prefix depends on the document kind: a Dobropis gets "D-" before the number,
                ' and unlisted kinds show the bare number.
                Select Case UniversalController.Druh(ID)
                    Case Doklady.Enums.Druhy.Faktura : Me.IxlezaCaptionForm1.Description = "FA-" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(ID)
                    Case Doklady.Enums.Druhy.Paragon : Me.IxlezaCaptionForm1.Description = "PG-" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(ID)
                    Case Doklady.Enums.Druhy.Dobropis : Me.IxlezaCaptionForm1.Description = "D-" & NETCore.Doklady.Vydane.Doklad.CisloDokladu(ID)
                    Case Else : Me.IxlezaCaptionForm1.Description = NETCore.Doklady.Vydane.Doklad.CisloDokladu(ID)
                End Select
            Case DocumentType.DeliveryNote
                iIDPartner = NETCore.Sklad.Vydejka.IDOdberatel(ID)
                Me.IxlezaCaptionForm1.Description = "Výdejka " & NETCore.Sklad.Vydejka.Cislo(ID)
        End Select
        ' The customer must be resolved before this call because the control lists services for
        ' it. If Type matches neither case, iIDPartner stays -1.
        CtlAddService1.InitControl(iIDPartner)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmAddService_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing without an OK result, for example through the window's close box, skips item
        ' creation entirely.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.CtlAddService1.lstSluzby.CheckedItems.Count > 0 Then
                Dim zbozi As Infragistics.Win.UltraWinListView.UltraListViewItem
                For Each zbozi In Me.CtlAddService1.lstSluzby.CheckedItems
                    Select Case iDocType
                        Case DocumentType.Invoice
                            ' The kind is read again for each checked item. A Dobropis passes True
                            ' as the fifth argument, and every other kind passes False.
                            Dim lDobropis As Core.Doklady.Enums.Druhy = NETCore.Doklady.UniversalController.Druh(iID)
                            If lDobropis = Core.Doklady.Enums.Druhy.Dobropis Then
                                ' The key is parsed with Val and then CInt, so a non-numeric key
                                ' becomes 0.
                                NETCore.Doklady.Vydane.Polozka.CreateItemOut(iID, CInt(Val(zbozi.Key)), -1, 1, True, 0, 0)
                            Else
                                NETCore.Doklady.Vydane.Polozka.CreateItemOut(iID, CInt(Val(zbozi.Key)), -1, 1, False, 0, 0)
                            End If
                        Case DocumentType.DeliveryNote
                            NETCore.Sklad.Vydejka.CreateItem(iID, CInt(Val(zbozi.Key)), -1, 1, False)
                    End Select
                Next zbozi
            Else
                MsgBox("Není vybrána žádná položka.", MsgBoxStyle.Information)
                ' Cancelling the close and clearing DialogResult keeps the dialog open so the user
                ' can still check a service.
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        End If
    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "Add"
                ' The list is reloaded only when Add returns a positive value.
                If NETCore.Produkty.Skupina.GetNew.Add(NETCore.Produkty.Enums.TypKarty.Sluzba, False) > 0 Then
                    CtlAddService1.InitControl(iIDPartner)
                End If
            Case "Aktualizovat"
                CtlAddService1.InitControl(iIDPartner)
        End Select
    End Sub

End Class
