''' <summary>
''' A dialog for editing one row of the UCTO_SET_Predkontace_Polozky_Nakup table, which holds twelve
''' paired account settings, each with an MD and a DL column. The constructor stores the row ID and
''' two related IDs, then Nacist reads the row and fills the 24 AX_Predkontace controls. When the
''' form closes with OK, the Closing handler calls Ulozit. Ulozit reopens the same row and writes
''' every control's account back, together with the two constructor IDs. Storno closes without
''' saving.
''' </summary>
Public Class Add_Predkontace_Polozky_Nakup
    ''' <summary>
    ''' Primary key of the row that both Nacist and Ulozit open; all reads and writes go through
    ''' this single ID.
    ''' </summary>
    Private iID As Integer = -1
    ''' <summary>
    ''' Not used for loading; Ulozit writes it to ID_DruhDokladu, replacing whatever the row held.
    ''' </summary>
    Private iIDDruhDokladu As Integer = -1
    Private iIDStredisko As Integer = -1

    ''' <summary>
    ''' InitializeComponent must run before Nacist, because Nacist calls Init on the
    ''' designer-created AX controls.
    ''' </summary>
    Sub New(ByVal ID As Integer, ByVal IDDruhDokladu As Integer, ByVal IDStredisko As Integer)
        InitializeComponent()

        iID = ID
        iIDDruhDokladu = IDDruhDokladu
        iIDStredisko = IDStredisko


        Call Nacist()
    End Sub

    Private Sub Nacist()
        Dim rsData As New ADODB.Recordset
        ' Cursor type 2 and lock type 3 are ADO's dynamic cursor and optimistic locking. The load
        ' does not need them, but they match the query in Ulozit.
        rsData.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Nakup WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)

        ' With no matching row the controls are never initialised, and the dialog opens with them
        ' in their designer state.
        If rsData.EOF = False Then
            ' Appending "" turns a database Null into an empty string before Trim, so Init always
            ' receives a string. For example, a Null column gives "", and " 504 " gives "504".
            AX_Predkontace_Zbozi.Init(Trim(rsData.Fields("UCT_Ucet_Zbozi_MD").Value & ""))
            AX_Predkontace_Sluzby.Init(Trim(rsData.Fields("UCT_Ucet_Sluzby_MD").Value & ""))
            AX_Predkontace_Spotreba.Init(Trim(rsData.Fields("UCT_Ucet_Spotreba_MD").Value & ""))
            AX_Predkontace_Sleva.Init(Trim(rsData.Fields("UCT_Ucet_Sleva_MD").Value & ""))
            AX_Predkontace_Ostatni.Init(Trim(rsData.Fields("UCT_Ucet_Ostatni_MD").Value & ""))
            AX_Predkontace_Zaokrouhleni.Init(Trim(rsData.Fields("UCT_Ucet_Zaokrouhleni_MD").Value & ""))
            AX_Predkontace_Majetek.Init(Trim(rsData.Fields("UCT_Ucet_Majetek_MD").Value & ""))
            AX_Predkontace_Material.Init(Trim(rsData.Fields("UCT_Ucet_Material_MD").Value & ""))
            AX_Predkontace_ASTPlus.Init(Trim(rsData.Fields("UCT_Ucet_ASTPriplatek_Plus_MD").Value & ""))
            AX_Predkontace_ASTMinus.Init(Trim(rsData.Fields("UCT_Ucet_ASTPriplatek_Minus_MD").Value & ""))
            AX_Predkontace_Cenina.Init(Trim(rsData.Fields("UCT_Ucet_Cenina_MD").Value & ""))
            AX_Predkontace_KorekceMD.Init(Trim(rsData.Fields("UCT_Ucet_Korekce_MD").Value & ""))

            ' The DL block mirrors the MD block above, one column per control in the same order.
            AX_Predkontace_Zbozi_DL.Init(Trim(rsData.Fields("UCT_Ucet_Zbozi_DL").Value & ""))
            AX_Predkontace_Sluzby_DL.Init(Trim(rsData.Fields("UCT_Ucet_Sluzby_DL").Value & ""))
            AX_Predkontace_Spotreba_DL.Init(Trim(rsData.Fields("UCT_Ucet_Spotreba_DL").Value & ""))
            AX_Predkontace_Sleva_DL.Init(Trim(rsData.Fields("UCT_Ucet_Sleva_DL").Value & ""))
            AX_Predkontace_Ostatni_DL.Init(Trim(rsData.Fields("UCT_Ucet_Ostatni_DL").Value & ""))
            AX_Predkontace_Zaokrouhleni_DL.Init(Trim(rsData.Fields("UCT_Ucet_Zaokrouhleni_DL").Value & ""))
            AX_Predkontace_Majetek_DL.Init(Trim(rsData.Fields("UCT_Ucet_Majetek_DL").Value & ""))
            AX_Predkontace_Material_DL.Init(Trim(rsData.Fields("UCT_Ucet_Material_DL").Value & ""))
            AX_Predkontace_ASTPlus_DL.Init(Trim(rsData.Fields("UCT_Ucet_ASTPriplatek_Plus_DL").Value & ""))
            AX_Predkontace_ASTMinus_DL.Init(Trim(rsData.Fields("UCT_Ucet_ASTPriplatek_Minus_DL").Value & ""))
            AX_Predkontace_Cenina_DL.Init(Trim(rsData.Fields("UCT_Ucet_Cenina_DL").Value & ""))
            AX_Predkontace_KorekceDL.Init(Trim(rsData.Fields("UCT_Ucet_Korekce_DL").Value & ""))
        End If

        rsData.Close()
        rsData = Nothing
    End Sub

    Private Sub Ulozit()
        Dim rsData As New ADODB.Recordset
        ' The row is fetched again instead of reusing the load recordset, which was already closed
        ' in Nacist.
        rsData.Open("SELECT * FROM UCTO_SET_Predkontace_Polozky_Nakup WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, 2, 3)
        ' If the row has disappeared since loading, nothing is inserted and the user's edits are
        ' dropped without any message.
        If rsData.EOF = False Then
            ' Each column takes the Ucet string from the control's Ucet object; what that holds
            ' for an untouched control depends on the control.
            rsData.Fields("UCT_Ucet_Zbozi_MD").Value = AX_Predkontace_Zbozi.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Sluzby_MD").Value = AX_Predkontace_Sluzby.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Spotreba_MD").Value = AX_Predkontace_Spotreba.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Sleva_MD").Value = AX_Predkontace_Sleva.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Ostatni_MD").Value = AX_Predkontace_Ostatni.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Zaokrouhleni_MD").Value = AX_Predkontace_Zaokrouhleni.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Majetek_MD").Value = AX_Predkontace_Majetek.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Material_MD").Value = AX_Predkontace_Material.Ucet.Ucet
            rsData.Fields("UCT_Ucet_ASTPriplatek_Plus_MD").Value = AX_Predkontace_ASTPlus.Ucet.Ucet
            rsData.Fields("UCT_Ucet_ASTPriplatek_Minus_MD").Value = AX_Predkontace_ASTMinus.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Cenina_MD").Value = AX_Predkontace_Cenina.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Korekce_MD").Value = AX_Predkontace_KorekceMD.Ucet.Ucet

            rsData.Fields("UCT_Ucet_Zbozi_DL").Value = AX_Predkontace_Zbozi_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Sluzby_DL").Value = AX_Predkontace_Sluzby_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Spotreba_DL").Value = AX_Predkontace_Spotreba_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Sleva_DL").Value = AX_Predkontace_Sleva_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Ostatni_DL").Value = AX_Predkontace_Ostatni_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Zaokrouhleni_DL").Value = AX_Predkontace_Zaokrouhleni_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Majetek_DL").Value = AX_Predkontace_Majetek_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Material_DL").Value = AX_Predkontace_Material_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_ASTPriplatek_Plus_DL").Value = AX_Predkontace_ASTPlus_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_ASTPriplatek_Minus_DL").Value = AX_Predkontace_ASTMinus_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Cenina_DL").Value = AX_Predkontace_Cenina_DL.Ucet.Ucet
            rsData.Fields("UCT_Ucet_Korekce_DL").Value = AX_Predkontace_KorekceDL.Ucet.Ucet

            ' The IDs given to the constructor overwrite the row's existing values on every save,
            ' even when the accounts did not change.
            rsData.Fields("ID_DruhDokladu").Value = iIDDruhDokladu
            rsData.Fields("ID_Stredisko").Value = iIDStredisko

            ' Update commits all 26 assignments in one write.
            rsData.Update()
        End If

        rsData.Close()
        rsData = Nothing
    End Sub

    ''' <summary>
    ''' Saving here, not in BtnOK_Click, covers any close that carries an OK result. Any other
    ''' result skips Ulozit entirely.
    ''' </summary>
    Private Sub Add_Predkontace_Polozky_Vydej_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim DLG As DialogResult = Me.DialogResult

        If DLG = Windows.Forms.DialogResult.OK Then
            Call Ulozit()
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' DialogResult must be set before Close, because the Closing handler reads it to decide
        ' whether to save.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        ' A Cancel result makes the Closing handler skip Ulozit, so the row stays as it was.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
