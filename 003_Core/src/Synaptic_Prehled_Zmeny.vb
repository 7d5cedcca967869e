''' <summary>
''' Shows the change history recorded for one record and one table name in a grid, reading
''' GLOBAL_PrehledZmen joined with the user table. Nacist builds a typed in-memory table, binds it
''' to Grd, and adds one grid row per change. Each row's table and column names pass through
''' Prelozit, which uses GLOBAL_PrehledZmen_Prekladac to find display names. When a mapping marks
''' the value as held in another table, Prelozit calls PrelozitHodnotu, which turns the stored old
''' and new IDs into a field read from that table. i_ID_Zaznam must be set before Nacist runs,
''' because the query reads it.
''' </summary>
Public Class Synaptic_Prehled_Zmeny
  ''' <summary>
  ''' Holds one translated change: the display table and field names, and the old and new values as
  ''' text.
  ''' </summary>
  Public Structure Zmena
    Dim Tabulka As String
    Dim Pole As String
    Dim PuvodniHodnota As String
    Dim NovaHodnota As String
  End Structure

  Enum enums_SynapticTable As Integer
    Ciselnik_Seznam = 1
    Ciselnik = 2
    Cross_Spojeni = 3
  End Enum

  ''' <summary>
  ''' Record ID whose changes Nacist loads. It is concatenated into the SQL as a number, so the
  ''' default 0 matches rows with ID_Zaznam=0.
  ''' </summary>
  Public i_ID_Zaznam As Integer

  Public Sub Nacist(ByVal Table As String)
    Dim RST As New ADODB.Recordset
    Try
      ' Column names must match the grid cells filled below. Column order matters too, because
      ' Grd_InitializeLayout hides columns by index.
      Dim DTS As New DataSet("DTS")
      DTS.Tables.Add(New DataTable("TBL"))
      DTS.Tables(0).Columns.Add("ID")
      DTS.Tables(0).Columns.Add("ID_Zaznam")
      DTS.Tables(0).Columns.Add("ID_Uzivatel")
      DTS.Tables(0).Columns.Add("Datum")
      DTS.Tables(0).Columns.Add("Tabulka")
      DTS.Tables(0).Columns.Add("Sloupec")
      DTS.Tables(0).Columns.Add("Puvodni_Hodnota")
      DTS.Tables(0).Columns.Add("Nova_Hodnota")
      DTS.Tables(0).Columns.Add("Uzivatel")
      DTS.Tables(0).Columns("ID").DataType = System.Type.GetType("System.Int32")
      DTS.Tables(0).Columns("ID_Zaznam").DataType = System.Type.GetType("System.Int32")
      DTS.Tables(0).Columns("ID_Uzivatel").DataType = System.Type.GetType("System.Int32")
      DTS.Tables(0).Columns("Datum").DataType = System.Type.GetType("System.DateTime")
      DTS.Tables(0).Columns("Tabulka").DataType = System.Type.GetType("System.String")
      DTS.Tables(0).Columns("Sloupec").DataType = System.Type.GetType("System.String")
      DTS.Tables(0).Columns("Puvodni_Hodnota").DataType = System.Type.GetType("System.String")
      DTS.Tables(0).Columns("Nova_Hodnota").DataType = System.Type.GetType("System.String")
      DTS.Tables(0).Columns("Uzivatel").DataType = System.Type.GetType("System.String")

      With RST
        ' The LEFT OUTER JOIN keeps changes whose user row is missing, and Uzivatel is then null.
        ' Quotes in Table are doubled so the name stays one literal, e.g. A'B becomes 'A''B'.
        .Open( _
          "SELECT " & _
          "        dbo.GLOBAL_PrehledZmen.ID, " & _
          "        dbo.GLOBAL_PrehledZmen.ID_Zaznam, " & _
          "        dbo.GLOBAL_PrehledZmen.ID_Uzivatel, " & _
          "        dbo.GLOBAL_PrehledZmen.Tabulka, " & _
          "        dbo.GLOBAL_PrehledZmen.Sloupec, " & _
          "        dbo.GLOBAL_PrehledZmen.Datum, " & _
          "        dbo.GLOBAL_PrehledZmen.Puvodni_Hodnota, " & _
          "        dbo.GLOBAL_PrehledZmen.Nova_Hodnota ," & _
          "        dbo.std_Uzivatele.Uzivatel " & _
          "FROM   " & _
          "        dbo.GLOBAL_PrehledZmen LEFT OUTER JOIN " & _
          "        dbo.std_Uzivatele ON dbo.GLOBAL_PrehledZmen.ID_Uzivatel = dbo.std_Uzivatele.ID " & _
          "WHERE  " & _
          "        ID_Zaznam=" & i_ID_Zaznam & " AND " & _
          "        Tabulka='" & Replace(Table, "'", "''") & "'" _
          , CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The empty table is bound first, and rows are then added through the band, each committed
        ' by its Update call.
        Grd.DataSource = DTS.Tables(0)
        While Not RST.EOF
          With Grd.DisplayLayout.Bands(0).AddNew
            .Cells("ID").Value = RST.Fields("ID").Value
            .Cells("ID_Zaznam").Value = RST.Fields("ID_Zaznam").Value
            .Cells("ID_Uzivatel").Value = RST.Fields("ID_Uzivatel").Value
            .Cells("Datum").Value = RST.Fields("Datum").Value

            Dim Z As Zmena
            ' Appending "" turns a null old or new value into an empty string before it reaches
            ' the String parameters.
            Z = Prelozit(RST.Fields("Tabulka").Value, RST.Fields("Sloupec").Value, RST.Fields("Puvodni_Hodnota").Value & "", RST.Fields("Nova_Hodnota").Value & "")

            .Cells("Tabulka").Value = Z.Tabulka
            .Cells("Sloupec").Value = Z.Pole
            .Cells("Puvodni_Hodnota").Value = Z.PuvodniHodnota
            .Cells("Nova_Hodnota").Value = Z.NovaHodnota

            .Cells("Uzivatel").Value = RST.Fields("Uzivatel").Value
            .Update()

          End With
          RST.MoveNext()
        End While
        RST.Close()
      End With
      ' Clearing RST after Close means the Finally block only closes a recordset that an error
      ' left open.
      RST = Nothing
    Catch
      ' Rows added before a failure stay in the grid, and the error is reported through RaiseErr.
      Call NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
    Finally
      If RST IsNot Nothing AndAlso (RST.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RST.Close()
    End Try
  End Sub

  Public Function Prelozit(ByVal Tabulka As String, ByVal Sloupec As String, ByVal PuvHodnota As String, ByVal NovHodnota As String) As Zmena
    'Prekladac
    Prelozit.NovaHodnota = ""
    Prelozit.Pole = ""
    Prelozit.PuvodniHodnota = ""
    Prelozit.Tabulka = ""
    Dim RST As New ADODB.Recordset
    With RST
      .Open( _
        "SELECT * from GLOBAL_PrehledZmen_Prekladac WHERE " & _
        "  Orig_Table_Name='" & Replace(Tabulka, "'", "''") & "' AND  " & _
        "  Orig_Field_Name='" & Replace(Sloupec, "'", "''") & "'" _
          , CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
      ' Only the first matching mapping row is used.
      If Not .EOF Then
        Prelozit.Tabulka = Trim(.Fields("New_Table_Name").Value & "")
        Prelozit.Pole = Trim(.Fields("New_Field_Name").Value & "")
        ' Val of a null or empty flag gives 0, so the raw values are kept. A nonzero number such
        ' as "1" makes PrelozitHodnotu look the values up instead.
        If Val(.Fields("IsInDifferTable").Value & "") = False Then
          Prelozit.PuvodniHodnota = PuvHodnota
          Prelozit.NovaHodnota = NovHodnota
        Else
          Dim A As Synaptic_Prehled_Zmeny.Zmena
          A = PrelozitHodnotu(PuvHodnota, NovHodnota, .Fields("IT_Table").Value, .Fields("IT_Column").Value)
          Prelozit.PuvodniHodnota = A.PuvodniHodnota
          Prelozit.NovaHodnota = A.NovaHodnota
        End If
      Else
        'Nerozkoduje tedy nechat, jak je...
        Prelozit.Tabulka = Tabulka
        Prelozit.Pole = Sloupec
        Prelozit.PuvodniHodnota = PuvHodnota
        Prelozit.NovaHodnota = NovHodnota
      End If
      .Close()
    End With
    RST = Nothing
  End Function

  ''' <summary>
  ''' Treats OldVal and NewVal as IDs of rows in InTable and returns InField of each row. Tabulka
  ''' and Pole stay empty, so Prelozit takes only the two values. Val makes a non-numeric or empty
  ''' value look up ID=0, e.g. Val("abc") = 0, while Val("12") = 12.
  ''' </summary>
  Public Function PrelozitHodnotu(ByVal OldVal As String, ByVal NewVal As String, ByVal InTable As String, ByVal InField As String) As Zmena
    PrelozitHodnotu.NovaHodnota = ""
    PrelozitHodnotu.Pole = ""
    PrelozitHodnotu.PuvodniHodnota = ""
    PrelozitHodnotu.Tabulka = ""
    Dim RST As New ADODB.Recordset
    With RST
      ' The table name is bracket-quoted with ] doubled, so a name containing ] stays one
      ' identifier.
      .Open( _
        "SELECT * from [" & Replace(InTable, "]", "]]") & "] where ID=" & Val(OldVal) _
          , CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
      If Not .EOF Then
        PrelozitHodnotu.PuvodniHodnota = Trim(.Fields(Trim(InField)).Value & "")
      Else
        ' When no row has that ID, a localized text replaces the old value instead of the raw ID.
        PrelozitHodnotu.PuvodniHodnota = Translator.LocalizedStringByKey("<LS:2380#>")
      End If
      .Close()

      ' The same recordset object is reused for the second lookup, which is why it was closed
      ' first.
      .Open( _
        "SELECT * from [" & Replace(InTable, "]", "]]") & "] where ID=" & Val(NewVal) _
          , CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
      If Not .EOF Then
        PrelozitHodnotu.NovaHodnota = Trim(.Fields(Trim(InField)).Value & "")
      Else
        PrelozitHodnotu.NovaHodnota = Translator.LocalizedStringByKey("<LS:2380#>")
      End If
      .Close()
    End With
    RST = Nothing
  End Function

  ''' <summary>
  ''' Sets clicks to select whole rows, allows multi-row selection, fits the columns to the grid
  ''' width and enables row filtering.
  ''' </summary>
  Private Sub Grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grd.InitializeLayout
    e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
    e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
    e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
    e.Layout.Bands(0).Override.CellAppearance.BorderColor = System.Drawing.Color.LightGray
    e.Layout.Bands(0).Override.RowAppearance.BorderColor = System.Drawing.Color.LightGray
    e.Layout.Bands(0).ColHeadersVisible = True
    e.Layout.Override.DefaultRowHeight = 4
    e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
    e.Layout.Override.CellSpacing = 0
    e.Layout.Override.CellPadding = 0
    e.Layout.Bands(0).ColHeaderLines = 1
    e.Layout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
    e.Layout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left


    ' Indexes 0 to 4 are ID, ID_Zaznam, ID_Uzivatel, Datum and Tabulka in the order Nacist created
    ' them. Datum is shown again below, so the visible columns are Datum, Sloupec,
    ' Puvodni_Hodnota, Nova_Hodnota and Uzivatel.
    e.Layout.Bands(0).Columns(0).Hidden = True
    e.Layout.Bands(0).Columns(1).Hidden = True
    e.Layout.Bands(0).Columns(2).Hidden = True
    e.Layout.Bands(0).Columns(3).Hidden = True
    e.Layout.Bands(0).Columns(4).Hidden = True
    e.Layout.Bands(0).Columns("Datum").Hidden = False

    e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
  End Sub

  Public Sub Ulozit()
    Try
    Catch
      Call NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
    End Try
  End Sub


  Private Sub Grd_AfterRowUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles Grd.AfterRowUpdate
  End Sub

  Private Sub Grd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd.Click

  End Sub
End Class
