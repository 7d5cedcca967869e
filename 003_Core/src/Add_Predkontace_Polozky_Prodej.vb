' Edits the account presets of one existing row in UCTO_SET_Predkontace_Polozky_Prodej, keyed by
' ID, as a dialog form. The constructor stores the row ID and the document-type and centre IDs,
' then Nacist fills eighteen account pickers from the row's columns. When the form closes with an
' OK result, the Closing handler calls Ulozit, which reads the pickers back into the same row and
' commits it. The form never inserts rows, so the row must already exist.
Imports ADODB

Public Class Add_Predkontace_Polozky_Prodej

    ''' <summary>
    ''' iID is the key used by both queries; the two IDs below are never read from the row, only
    ''' written to it on save.
    ''' </summary>
    Private iID As Integer = -1
    Private iIDDruhDokladu As Integer = -1
    Private iIDStredisko As Integer = -1

    Public Sub New(ByVal ID As Integer, ByVal IDDruhDokladu As Integer, ByVal IDStredisko As Integer)

        ' Toto volání je vyžadováno návrháčem.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.iID = ID
        Me.iIDDruhDokladu = IDDruhDokladu
        Me.iIDStredisko = IDStredisko

        ' Loading runs after InitializeComponent because Nacist calls Init on the designer-created
        ' pickers, which do not exist before it.
        Nacist()

    End Sub

    ''' <summary>
    ''' Builds the query by concatenation, e.g. ID 5 gives "... WHERE ID=5", and passes each stored
    ''' account string to a picker.
    ''' </summary>
    Private Sub Nacist()
        Dim rs As New Recordset

        rs.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Prodej WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' With no matching row the pickers stay uninitialised and nothing else signals the missing
        ' row.
        If (Not rs.EOF) Then
            ' In Visual Basic, & "" turns a DBNull column into an empty string, so Trim never
            ' receives a null; this block holds the nine MD accounts.
            AX_Predkontace_Zbozi.Init(Trim(rs.Fields("UCT_Ucet_Zbozi_MD").Value & ""))
            AX_Predkontace_Sluzby.Init(Trim(rs.Fields("UCT_Ucet_Sluzby_MD").Value & ""))
            AX_Predkontace_Sleva.Init(Trim(rs.Fields("UCT_Ucet_Sleva_MD").Value & ""))
            AX_Predkontace_Korekce_MD.Init(Trim(rs.Fields("UCT_Ucet_Korekce_MD").Value & ""))
            AX_Predkontace_Text.Init(Trim(rs.Fields("UCT_Ucet_Ostatni_MD").Value & ""))
            AX_Predkontace_Material.Init(Trim(rs.Fields("UCT_Ucet_Material_MD").Value & ""))
            AX_Predkontace_ASTPlus.Init(Trim(rs.Fields("UCT_Ucet_ASTPriplatek_Plus_MD").Value & ""))
            AX_Predkontace_ASTMinus.Init(Trim(rs.Fields("UCT_Ucet_ASTPriplatek_Minus_MD").Value & ""))
            AX_Predkontace_Cenina.Init(Trim(rs.Fields("UCT_Ucet_Cenina_MD").Value & ""))

            ' The same nine item kinds follow again for the DL columns, each pair mapped in the
            ' same order.
            AX_Predkontace_Zbozi_DL.Init(Trim(rs.Fields("UCT_Ucet_Zbozi_DL").Value & ""))
            AX_Predkontace_Sluzby_DL.Init(Trim(rs.Fields("UCT_Ucet_Sluzby_DL").Value & ""))
            AX_Predkontace_Sleva_DL.Init(Trim(rs.Fields("UCT_Ucet_Sleva_DL").Value & ""))
            AX_Predkontace_Korekce_DL.Init(Trim(rs.Fields("UCT_Ucet_Korekce_DL").Value & ""))
            AX_Predkontace_Text_DL.Init(Trim(rs.Fields("UCT_Ucet_Ostatni_DL").Value & ""))
            AX_Predkontace_Material_DL.Init(Trim(rs.Fields("UCT_Ucet_Material_DL").Value & ""))
            AX_Predkontace_ASTPlus_DL.Init(Trim(rs.Fields("UCT_Ucet_ASTPriplatek_Plus_DL").Value & ""))
            AX_Predkontace_ASTMinus_DL.Init(Trim(rs.Fields("UCT_Ucet_ASTPriplatek_Minus_DL").Value & ""))
            AX_Predkontace_Cenina_DL.Init(Trim(rs.Fields("UCT_Ucet_Cenina_DL").Value & ""))

        End If

        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Reopens the row with a fresh recordset instead of keeping the one from loading, and writes
    ''' each picker's selected account back to its column.
    ''' </summary>
    Private Sub Ulozit()
        Dim rs As New Recordset

        rs.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Prodej WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' If the row was removed after loading, the edits are dropped without notice.
        If (Not rs.EOF) Then
            rs.Fields("UCT_Ucet_Zbozi_MD").Value = AX_Predkontace_Zbozi.Ucet.Ucet
            rs.Fields("UCT_Ucet_Sluzby_MD").Value = AX_Predkontace_Sluzby.Ucet.Ucet
            rs.Fields("UCT_Ucet_Sleva_MD").Value = AX_Predkontace_Sleva.Ucet.Ucet
            rs.Fields("UCT_Ucet_Korekce_MD").Value = AX_Predkontace_Korekce_MD.Ucet.Ucet
            rs.Fields("UCT_Ucet_Ostatni_MD").Value = AX_Predkontace_Text.Ucet.Ucet
            rs.Fields("UCT_Ucet_Material_MD").Value = AX_Predkontace_Material.Ucet.Ucet
            rs.Fields("UCT_Ucet_ASTPriplatek_Plus_MD").Value = AX_Predkontace_ASTPlus.Ucet.Ucet
            rs.Fields("UCT_Ucet_ASTPriplatek_Minus_MD").Value = AX_Predkontace_ASTMinus.Ucet.Ucet
            rs.Fields("UCT_Ucet_Cenina_MD").Value = AX_Predkontace_Cenina.Ucet.Ucet

            rs.Fields("UCT_Ucet_Zbozi_DL").Value = AX_Predkontace_Zbozi_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_Sluzby_DL").Value = AX_Predkontace_Sluzby_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_Sleva_DL").Value = AX_Predkontace_Sleva_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_Korekce_DL").Value = AX_Predkontace_Korekce_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_Ostatni_DL").Value = AX_Predkontace_Text_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_Material_DL").Value = AX_Predkontace_Material_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_ASTPriplatek_Plus_DL").Value = AX_Predkontace_ASTPlus_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_ASTPriplatek_Minus_DL").Value = AX_Predkontace_ASTMinus_DL.Ucet.Ucet
            rs.Fields("UCT_Ucet_Cenina_DL").Value = AX_Predkontace_Cenina_DL.Ucet.Ucet

            ' These overwrite the stored document type and centre with the constructor values, so
            ' opening the row with other IDs reassigns it on save.
            rs.Fields("ID_DruhDokladu").Value = iIDDruhDokladu
            rs.Fields("ID_Stredisko").Value = iIDStredisko

            rs.Update()

        End If

        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Saving happens here, on close, and only for an OK result; any other result discards the
    ''' edits.
    ''' </summary>
    Private Sub Add_Predkontace_Polozky_Vydej_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                Ulozit()
        End Select
    End Sub

    ''' <summary>
    ''' The result must be set before Close so that the Closing handler sees OK and saves.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Setting Cancel makes the Closing handler skip the save.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
