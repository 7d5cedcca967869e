' Fills a list view with current exchange rates for three currencies and lets a toolbar button
' refill it. InitControl clears the list, reads the currency rows, looks up each row's rate by its
' ID and adds one item per currency. Errors are reported, not rethrown, and the reader and command
' are always closed.
Imports Core.NETCore

Public Class ctlViewExRate
   Sub New()
      ' Volání je vyžadováno Návrhářem.
      InitializeComponent()

      ' Přidejte prosím veškeré inicializace umístěné v rámci InitializeComponent().

   End Sub

   Public Sub InitControl()
      Dim cmd As New SqlClient.SqlCommand
      Dim rd As SqlClient.SqlDataReader
      Dim exrate As WorldRegions.ExchangeRates.ExchnageRate
      Dim lst As Infragistics.Win.UltraWinListView.UltraListViewItem
      ' Clearing first lets repeated calls rebuild the list instead of appending duplicates.
      lstKurzy.Items.Clear()
      lstKurzy.ViewSettingsDetails.ImageSize = Drawing.Size.Empty
      Try
         cmd.CommandText = " SELECT " & _
                           "             ID, " & _
                           "             Val_2 as Zkratka , " & _
                           "             0.0 as Kurz " & _
                           " FROM " & _
                           "                 a_Ciselnik " & _
                           " WHERE " & _
                           "              CiselnikID=19 AND (Val_2='EUR' OR VaL_2='PLN' OR Val_2='USD') "
         cmd.Connection = Database.Connection
         rd = cmd.ExecuteReader
         Do While rd.Read
            exrate = WorldRegions.ExchangeRates.GetExchnageRate(rd("ID"))
            ' The row's ID serves both for the rate lookup and as the item's key.
            lst = New Infragistics.Win.UltraWinListView.UltraListViewItem(rd("ID"))
            lstKurzy.Items.Add(lst)
            ' Appending an empty string turns a null code into an empty string before trimming.
            lst.Value = Trim(rd("Zkratka") & "")
            ' At least one integer digit and four decimals, so a rate of 0.5 shows as 0.5000.
            lst.SubItems("Kurz").Value = Format(exrate.KurzZaklad, "#0.0000")

         Loop
      Catch ex As Exception
         ' Events-interface users get the error as an event, everyone else as a message box.
         If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
            EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString())
         Else
            MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString() & " " & ex.ToString(), MsgBoxStyle.Exclamation)
         End If
      Finally
         Database.Close(rd, cmd)
      End Try
   End Sub

   Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
      Select Case e.Tool.Key
         Case "Aktualizovat"
            ' Refresh reruns the full rebuild from the database.
            InitControl()
      End Select

   End Sub
End Class
