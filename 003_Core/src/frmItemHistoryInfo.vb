' Shows one document item's FIFO history as a read-only list. The constructor finds the item's
' parent document and its type to set the window title, then calls Nacist. Nacist queries
' SKLAD_Karty_FIFO for rows whose ItemIDOut equals the item ID and adds one list row for each
' match. iID must be set before Nacist runs, because it is the only field the query reads.
Imports Core.NETCore.Doklady.Vydane
Public Class frmItemHistoryInfo
    ''' <summary>
    ''' The defaults -1 and NA_ mean "not resolved yet"; the constructor overwrites all three fields
    ''' before loading.
    ''' </summary>
    Dim iID As Integer = -1
    Dim iIDTyp As Doklady.Enums.Typy = Doklady.Enums.Typy.NA_
    Dim iIDDoklad As Integer = -1
    Sub New(ByVal ID As Integer)
        InitializeComponent()
        Me.iID = ID
        iIDDoklad = Polozka.IDDoklad(iID)
        iIDTyp = NETCore.Doklady.UniversalController.Typ(iIDDoklad)
        ' Any type other than Prijaty or Vydany matches no case, so the form keeps its designer
        ' title.
        Select Case iIDTyp
            Case Doklady.Enums.Typy.Prijaty
                Me.Text = "Historie položky - přijatý doklad: " & Core.NETCore.Doklady.Prijate.Doklad.CisloDokladu(iIDDoklad)
            Case Doklady.Enums.Typy.Vydany
                Me.Text = "Historie položky - vydaný doklad: " & Core.NETCore.Doklady.Vydane.Doklad.CisloDokladu(iIDDoklad)
        End Select
        Nacist()
    End Sub
    Private Sub Nacist()
        Dim Cmd As New SqlClient.SqlCommand
        Dim DR As SqlClient.SqlDataReader
        Try
            ' Each returned row links this outgoing item to one incoming item; if there are no
            ' rows, the list stays empty.
            Cmd.CommandText = "SELECT * FROM SKLAD_Karty_FIFO with (nolock) WHERE ItemIDOut=" & iID
            Cmd.Connection = NETCore.Database.Connection
            DR = Cmd.ExecuteReader
            While DR.Read
                Dim iIDIN As Integer = Val(DR("ItemIDIn"))
                Dim iIDSV As Integer = NETCore.Sklad.Polozka.IDSkladovyDoklad(iIDIN)
                Dim iDOK As Integer = NETCore.Doklady.Vydane.Polozka.IDDoklad(iIDIN)
                ' Appending an empty string turns a DBNull into text before cSysnum converts it.
                Dim dCena As Double = NETCore.Database.cSysnum(DR("ItemVal") & "")
                Dim dMnoz As Double = NETCore.Database.cSysnum(DR("Items") & "")

                Dim sCis As String = NETCore.Sklad.Vydejka.Cislo(iIDSV)
                Dim sProd As String = NETCore.Doklady.Prijate.Doklad.CisloDokladu(iDOK)
                Dim dtDat As Date = NETCore.Sklad.Vydejka.Datum(iIDSV)

                Dim it As New Infragistics.Win.UltraWinListView.UltraListViewItem(DR("ID"))
                lstItems.Items.Add(it)
                it.Value = "Příjem"
                it.SubItems("Prijemka").Value = sCis
                it.SubItems("Doklad").Value = sProd
                it.SubItems("Datum").Value = Format(dtDat, "dd.MM.yyyy")
                ' For example, a quantity of 2.5 formats as 2.50; the price pattern places literal
                ' spaces between digit groups.
                it.SubItems("Mnozstvi").Value = Format(dMnoz, "#0.00")
                it.SubItems("CenaMJ").Value = Format(dCena, "# ### ##0.00")
                it.SubItems("Info").Value = "Zdrojová položka"

                it.SubItems("Datum").Appearance.TextHAlign = Infragistics.Win.HAlign.Center
                it.SubItems("Mnozstvi").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                it.SubItems("CenaMJ").Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End While
        Catch ex As Exception
            ' The Events interface logs the error as an event instead of showing a modal box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            ' Runs whether the loop succeeds or throws, so the reader and command are always
            ' handed to Database.Close.
            NETCore.Database.Close(DR, Cmd)
        End Try
    End Sub
    ''' <summary>
    ''' Sets Cancel before closing so that a caller using ShowDialog receives that result.
    ''' </summary>
    Private Sub BtnStorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
