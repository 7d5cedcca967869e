' Lets a user save, pick, rename, delete and copy named layouts of an Infragistics UltraGrid, and
' adjust its columns and display options from dropdown panels. Layouts are stored as layout XML
' bytes in GLOBAL_Seting_User, with one set of rows per user and GUID. The public LoadVzhled is
' the entry point: the first call for a GUID clones the grid's current layout as the base, applies
' the row flagged IsDefault, and fills the layout menu. Later calls reapply the current layout.
' Every apply ends in RefreshSummaries, which rebuilds the summaries registered through
' SummariesAdd. The fields iVzhled, iGUID, iGrid, DefaultLayout and Stopped are shared by all
' handlers.
Imports Core.NETCore

Public Class ctlVzhled

#Region " Deklarace promennych "

    ''' <summary>
    ''' Registered summaries, keyed by column key, so a column has at most one entry.
    ''' RefreshSummaries adds them in key order.
    ''' </summary>
    Private Summaries As New SortedList(Of String, SummaryField)

    ''' <summary>
    ''' Describes one summary for band 0: the column key, the aggregate and which display format
    ''' RefreshSummaries assigns.
    ''' </summary>
    <Serializable()> Public Class SummaryField
        Public Enum SummaryFormat
            _Currency = 1
            _Decimal = 2
            _Integer = 3
        End Enum
        Property iColumn As String = ""
        Property iType As Infragistics.Win.UltraWinGrid.SummaryType = Infragistics.Win.UltraWinGrid.SummaryType.Count
        Property iFormat As SummaryFormat = SummaryFormat._Decimal
        Sub New(Column As String, Type As Infragistics.Win.UltraWinGrid.SummaryType, Format As SummaryFormat)
            iColumn = Column
            iType = Type
            iFormat = Format
        End Sub
    End Class
    ''' <summary>
    ''' A second registration for the same column is ignored, so the first one wins. It takes effect
    ''' the next time RefreshSummaries runs, which is at the end of every private LoadVzhled.
    ''' </summary>
    Sub SummariesAdd(Type As Infragistics.Win.UltraWinGrid.SummaryType, Column As String, Format As SummaryField.SummaryFormat)
        If Summaries.ContainsKey(Column) = False Then
            Summaries.Add(Column, New SummaryField(Column, Type, Format))
        End If
    End Sub


    Dim sForm As System.Windows.Forms.Form = Nothing

    ''' <summary>
    ''' Src must be a Form or an object with a ParentForm member, because the Else branch reads it
    ''' late bound. A Nothing argument leaves sForm as it was.
    ''' </summary>
    Public Sub Init(ByVal Src As Object)
        If Src IsNot Nothing Then
            If TypeOf Src Is System.Windows.Forms.Form Then
                sForm = Src
            Else
                sForm = Src.ParentForm
            End If
        End If

    End Sub
    ''' <summary>
    ''' The grid being styled. It is set by the first LoadVzhled for a GUID or through the Grid
    ''' property, and most handlers dereference it without a check.
    ''' </summary>
    Dim iGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' Layout rows are filtered by this value and the user ID. LoadVzhled compares against it to
    ''' decide whether to reinitialise.
    ''' </summary>
    Dim iGUID As String = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
    ''' <summary>
    ''' Column keys that the column picker hides. ObsahujeSloupec matches them as whole names, so
    ''' any separator character works.
    ''' </summary>
    Dim HidenColumns As String = ""
    ''' <summary>
    ''' The base layout cloned from the grid on first load. LoadVzhled(-1) copies it back.
    ''' </summary>
    Private DefaultLayout As New Infragistics.Win.UltraWinGrid.UltraGridLayout("DEFAULT")
    ''' <summary>
    ''' -1 means the base layout is active. Any other value is the row ID of the applied saved
    ''' layout.
    ''' </summary>
    Private iVzhled As Integer = -1
    Dim FirstLoad As Boolean = True
#End Region

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        SetLayout()
    End Sub

    Sub SetLayout()

    End Sub

    Public ReadOnly Property GridLayout As ctlVzhled
        Get
            Return Me
        End Get
    End Property

    Public Property Grid As Infragistics.Win.UltraWinGrid.UltraGrid
        Get
            Return iGrid
        End Get
        Set(ByVal value As Infragistics.Win.UltraWinGrid.UltraGrid)
            iGrid = value
        End Set
    End Property

    Public Property GUID As String
        Get
            Return iGUID
        End Get
        Set(ByVal value As String)
            iGUID = value
        End Set
    End Property

    Public Property HiddenColumns As String
        Get
            Return HidenColumns
        End Get
        Set(ByVal value As String)
            HidenColumns = value
        End Set
    End Property
    ''' <summary>
    ''' True only while a saved layout with ID above 0 is applied. The base layout (-1) gives False.
    ''' </summary>
    Public ReadOnly Property IsDifferentView As Boolean
        Get
            If iVzhled > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' A GUID that differs from the stored one forces the first-load path again. For example, calls
    ''' with "A", then "A", then "B" initialise, then reapply iVzhled, then reinitialise for "B".
    ''' iGUID is assigned before GetDefaultSeting because that query filters by iGUID. That query
    ''' runs twice: once for the test and once for the argument.
    ''' </summary>
    Public Sub LoadVzhled(Grid As Infragistics.Win.UltraWinGrid.UltraGrid, GUID As String)
        If GUID <> iGUID Then FirstLoad = True

        If FirstLoad = True Then

            FirstLoad = False

            iGUID = GUID
            iGrid = Grid
            ' The clone is taken before any saved layout is applied, so the base reflects the grid
            ' as configured by its owner. Taking it later would bake the saved settings into the
            ' base.
            DefaultLayout = Grid.DisplayLayout.Clone(Infragistics.Win.UltraWinGrid.PropertyCategories.All)
            btnVzhled.Enabled = True

            'do prave zobrazovaneho vzhledu nacist nastaveni, ktere je oznacene, jako defaultni
            If GetDefaultSeting() <> -1 Then
                LoadVzhled(GetDefaultSeting(), Grid.DisplayLayout)
            End If

            ' Runs after iVzhled has been set by the default load, so the matching menu item is
            ' checked.
            NacistSeznamVzhledu()
        Else
            ' For the same GUID, only a saved layout is reapplied. With the base active the grid
            ' is left as it is.
            If iVzhled <> -1 Then
                LoadVzhled(iVzhled, Grid.DisplayLayout)
            End If
        End If
    End Sub

    ''' <summary>
    ''' ID -1 restores the base clone and switches to the offline icon. Otherwise the Nastaveni
    ''' bytes are read and loaded as XML with all property categories, and iVzhled takes the ID.
    ''' Empty data shows a localized message and leaves iVzhled unchanged. Because Exit Sub inside
    ''' Try still runs Finally, summaries are rebuilt on every path.
    ''' </summary>
    Private Sub LoadVzhled(ID As Integer, Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout)
        Dim cmd As SqlClient.SqlCommand = Nothing
        Try
            If ID = -1 Then
                iVzhled = -1
                Layout.CopyFrom(DefaultLayout)
                btnVzhled.Appearance.Image = My.Resources.offline_16
                Exit Sub
            End If
            ' The icon is switched before the read, so it shows online even when the read then
            ' fails.
            btnVzhled.Appearance.Image = My.Resources.online_16

            cmd = New SqlClient.SqlCommand("SELECT Nastaveni from GLOBAL_Seting_User WHERE ID=" & ID, Database.Connection)
            ' If no row matches, ExecuteScalar returns Nothing and the Length check below throws,
            ' which lands in the Catch.
            Dim Data As Byte() = cmd.ExecuteScalar()

            If Data.Length > 0 Then
                Dim DataStream As New System.IO.MemoryStream(Data)
                Layout.LoadFromXml(DataStream, Infragistics.Win.UltraWinGrid.PropertyCategories.All)
                iVzhled = ID
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:1325#>"))
            End If

        Catch ex As Exception
            ' Error reporting rule used throughout: the Events interface logs an event, while all
            ' others show a message box.
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            If cmd IsNot Nothing Then Database.Close(cmd)
            'sumarizace
            RefreshSummaries()
        End Try
    End Sub

    ''' <summary>
    ''' Clears every band 0 summary, including any that came in with a loaded layout XML, so only
    ''' registered summaries remain. It then sets a common style for summary cells. Registered
    ''' columns missing from band 0 are skipped without notice. With no grid assigned, it does
    ''' nothing.
    ''' </summary>
    Private Sub RefreshSummaries()
        Try


            If iGrid IsNot Nothing Then
                iGrid.DisplayLayout.Bands(0).Summaries.Clear()

                iGrid.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
                iGrid.DisplayLayout.Override.SummaryValueAppearance.BorderColor = Color.LightGray
                iGrid.DisplayLayout.Override.SummaryValueAppearance.BackColor = Color.WhiteSmoke
                iGrid.DisplayLayout.Override.SummaryValueAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                iGrid.DisplayLayout.Override.SummaryValueAppearance.TextVAlign = Infragistics.Win.VAlign.Middle

                For Each s As SummaryField In Summaries.Values
                    If iGrid.DisplayLayout.Bands(0).Columns.Exists(s.iColumn) Then
                        Dim sett As Infragistics.Win.UltraWinGrid.SummarySettings
                        sett = Grid.DisplayLayout.Bands(0).Summaries.Add(s.iType, Grid.DisplayLayout.Bands(0).Columns.Item(s.iColumn), _
                                            CType(3, Infragistics.Win.UltraWinGrid.SummaryPosition))

                        ' The Decimal format shows 1234.5 as 1234.50, and the Integer format shows
                        ' 1234.6 as 1235. The Currency format adds space-separated digit groups
                        ' and two decimals.
                        Select Case s.iFormat
                            Case SummaryField.SummaryFormat._Currency
                                sett.DisplayFormat = "{0:# ### ##0.00}"

                            Case SummaryField.SummaryFormat._Decimal
                                sett.DisplayFormat = "{0:#0.00}"

                            Case SummaryField.SummaryFormat._Integer
                                sett.DisplayFormat = "{0:#0}"

                        End Select
                    End If
                Next
            End If

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Handles the layout menu. Each action that changes rows in the table is followed by
    ''' NacistSeznamVzhledu, so the captions and items match the stored rows. Delete, CopyToOther
    ''' and Rename act on iVzhled. SetTlacitkaGrid disables them while the base layout is active.
    ''' </summary>
    Private Sub ToolDesigner_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles umVzhled.ToolClick
        Select Case e.Tool.Key
            Case "mn_SaveDesign"
                SaveVzhled(Grid.DisplayLayout)
                NacistSeznamVzhledu()
            Case "mnSaveDesignAs"
                SaveVzhledAs(Grid.DisplayLayout)
                NacistSeznamVzhledu()

            Case "Delete"
                Delete(Me.iVzhled)
                NacistSeznamVzhledu()
            Case "ClearFilters"
                Grid.DisplayLayout.Bands(0).ColumnFilters.ClearAllFilters()

            Case "CopyToOther"
                Dim frm As New frmVzhled_Copy(iVzhled)
                frm.ShowDialog()

            Case "Rename"
                UpdateName()
                NacistSeznamVzhledu()

        End Select

        ' Layout items have keys "SGV_<ID>". The text after the first underscore is parsed with
        ' Val, so "SGV_42" gives 42 and "SGV_-1" gives -1, the base layout.
        If e.Tool.Key.Contains("SGV_") Then
            Dim LayoutID As Integer = Val(Split(e.Tool.Key, "_")(1) & "")
            ' Clicks that arrive while a dropdown is being prepared are ignored.
            If Stopped = True Then Exit Sub
            LoadVzhled(LayoutID, iGrid.DisplayLayout)
            ' The choice is stored as the default, so the next first load for this GUID reopens
            ' it. SetTlacitkaGrid then matches the button states to the new iVzhled.
            SetDefault(LayoutID)
            SetTlacitkaGrid()

        End If
    End Sub

    ''' <summary>
    ''' With a saved layout active, it overwrites that row's XML, owner and GUID and marks the row
    ''' as default, returning its ID. Otherwise it delegates to SaveVzhledAs and adopts its result,
    ''' which is -1 if the name prompt is cancelled. An exception shows its text and the function
    ''' returns 0.
    ''' </summary>
    Public Function SaveVzhled(Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout) As Integer
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Database.Connection

        Try
            If iVzhled > 0 Then
                'UPDATE
                Dim DataStream As New System.IO.MemoryStream
                ' The layout is serialised to XML in memory, and ToArray passes the bytes as the
                ' parameter value.
                Layout.SaveAsXml(DataStream)

                cmd.Parameters.AddWithValue("@Nast", DataStream.ToArray)
                cmd.Parameters.AddWithValue("@GUID", iGUID)
                cmd.CommandText = "UPDATE " & _
                                    "		GLOBAL_Seting_User SET " & _
                                    "				ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " , " & _
                                    "					GUID=@GUID , " & _
                                    "					Nastaveni=@Nast " & _
                                    " WHERE " & _
                                    "		ID=" & iVzhled
                cmd.ExecuteNonQuery()

                SaveVzhled = iVzhled

                SetDefault(iVzhled)

            Else
                iVzhled = SaveVzhledAs(Layout)
                SaveVzhled = iVzhled

            End If


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        Finally
            Database.Close(cmd)
        End Try

    End Function

    ''' <summary>
    ''' An empty name, which is also what InputBox returns on Cancel, returns -1 without touching
    ''' the database. The data is written with an UPDATE on the ID from Database.NewID. That
    ''' statement only writes if a row with that ID already exists, so the code relies on NewID
    ''' providing it. On success the new row becomes current and default. On failure -1 is returned.
    ''' </summary>
    Public Function SaveVzhledAs(Layout As Infragistics.Win.UltraWinGrid.UltraGridLayout) As Integer
        Dim Nazev As String = InputBox(Translator.LocalizedStringByKey("<LS:1326#>"))
        If Nazev = "" Then Return -1
        Dim cmd As New SqlClient.SqlCommand
        Dim ID As Integer = -1

        Try
            'INSERT
            ID = Database.NewID("GLOBAL_Seting_User")

            Dim DataStream As New System.IO.MemoryStream
            Layout.SaveAsXml(DataStream)

            Dim PrmData As New SqlClient.SqlParameter("Data", DataStream.ToArray)
            cmd.Parameters.Add(PrmData)
            cmd.Parameters.AddWithValue("@GUID", iGUID)
            cmd.Parameters.AddWithValue("@Nazev", Nazev)

            cmd.CommandText = "UPDATE " & _
                                "    GLOBAL_Seting_User SET " & _
                                "           ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & "," & _
                                "           GUID=@GUID ," & _
                                "           Nazev=@Nazev ," & _
                                "           Popis=''," & _
                                "           Nastaveni=@Data" & _
                                " WHERE " & _
                                "    ID=" & ID

            cmd.Connection = Database.Connection

            cmd.ExecuteNonQuery()

            iVzhled = ID
            SetDefault(ID)

            SaveVzhledAs = ID

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            SaveVzhledAs = -1
        Finally
            Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Renames the current row. An empty input returns False without a query. The menu caption
    ''' changes only when the caller rebuilds the list.
    ''' </summary>
    Private Function UpdateName() As Boolean
        Dim Nazev As String = InputBox("Přejmenovat vzhled")
        If Nazev = "" Then Return False
        Dim cmd As New SqlClient.SqlCommand

        Try
            cmd.Parameters.AddWithValue("@Nazev", Nazev)
            cmd.CommandText = "UPDATE " & _
                                "    GLOBAL_Seting_User SET " & _
                                "           Nazev=@Nazev " & _
                                " WHERE " & _
                                "    ID=" & Me.iVzhled
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()

            UpdateName = True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            UpdateName = False
        Finally
            Database.Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' After the row is deleted, LoadVzhled(-1) restores the base clone and rebuilds summaries.
    ''' SetDefault(-1) then clears the default flag for this user and GUID, so the next first load
    ''' starts from the base.
    ''' </summary>
    Private Function Delete(ID As Integer) As Boolean


        Dim cmd As New SqlClient.SqlCommand

        Try
            cmd.CommandText = "DELETE " & _
                                "    GLOBAL_Seting_User " & _
                                " WHERE " & _
                                "    ID=" & ID
            cmd.Connection = Database.Connection
            cmd.ExecuteNonQuery()
            Me.iVzhled = -1
            LoadVzhled(-1, Me.iGrid.DisplayLayout)
            Me.SetDefault(-1)

            Delete = True

        Catch ex As Exception
            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
            Delete = False

        Finally
            Database.Close(cmd)
        End Try


    End Function

    ''' <summary>
    ''' First clears IsDefault on all of the user's rows for the GUID, then sets it on the given ID.
    ''' This leaves at most one flagged row in that set. The two statements run separately, so if
    ''' the second fails, no default remains and the next first load uses the base.
    ''' </summary>
    Private Sub SetDefault(ID As Integer)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Database.Connection

        Try
            cmd.Parameters.AddWithValue("@GUID", iGUID)
            cmd.CommandText = "UPDATE " & _
                                "    GLOBAL_Seting_User SET " & _
                                "       IsDefault=0 " & _
                                " WHERE " & _
                                "    ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                                "           GUID=@GUID "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE " & _
                                "    GLOBAL_Seting_User SET " & _
                                "       IsDefault=1 " & _
                                " WHERE " & _
                                "    ID=" & ID
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            Database.Close(cmd)
        End Try

    End Sub


    ''' <summary>
    ''' With no flagged row, ExecuteScalar gives Nothing, so Nothing &amp; "" is "", Val gives 0,
    ''' and the result becomes -1. With several flagged rows, the first value the query returns is
    ''' used.
    ''' </summary>
    Private Function GetDefaultSeting() As Integer
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = Database.Connection

        Try
            cmd.Parameters.AddWithValue("@GUID", iGUID)
            cmd.CommandText = "SELECT ID from " & _
                                "GLOBAL_Seting_User WHERE " & _
                                "     ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                                "           GUID=@GUID AND " & _
                                "           IsDefault=1 "
            GetDefaultSeting = Val(cmd.ExecuteScalar & "")
            If GetDefaultSeting = 0 Then GetDefaultSeting = -1


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)

        Finally
            Database.Close(cmd)
        End Try

    End Function


    ''' <summary>
    ''' These pass through to the button. LoadVzhled later replaces Appearance.Image with the online
    ''' or offline icon.
    ''' </summary>
    Public Property Appearance As Infragistics.Win.Appearance
        Get
            Return btnVzhled.Appearance
        End Get
        Set(value As Infragistics.Win.Appearance)
            btnVzhled.Appearance = value
        End Set
    End Property
    Public Property ButtonStyle As Infragistics.Win.UIElementButtonStyle
        Get
            Return btnVzhled.ButtonStyle
        End Get
        Set(value As Infragistics.Win.UIElementButtonStyle)
            btnVzhled.ButtonStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Fills each panel from the grid's current state before it opens. Stopped is set for the whole
    ''' time, so handlers that check it do not write the values back into the grid. Finally clears
    ''' it even if filling throws.
    ''' </summary>
    Private Sub UltraToolbarsManager1_BeforeToolDropdown(sender As Object, e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles umVzhled.BeforeToolDropdown
        Stopped = True
        Try
            Select Case e.Tool.Key

                Case "mn_Columns"
                    SeznamSloupcu()

                Case "mn_Options"
                    SeznamCheckBoxy()

                Case "Vzhled"
                    SetTlacitkaGrid()

            End Select
        Finally
            Stopped = False
        End Try
    End Sub

    ''' <summary>
    ''' Finds Klic in Seznam only as a whole name, meaning it is not joined to letters, digits or
    ''' "_". For "Cena,ID_Firma" with Klic "Cena", the result is True. With Klic "Firma", the hit at
    ''' position 9 follows "_", and the search continues and finds nothing, so the result is False.
    ''' An empty Klic gives True for a non-empty list.
    ''' </summary>
    Friend Shared Function ObsahujeSloupec(Seznam As String, Klic As String) As Boolean
        If Klic = "" Then Return InStr(Seznam, Klic) > 0
        Dim pos As Integer = InStr(Seznam, Klic)
        Do While pos > 0
            Dim za As Integer = pos + Len(Klic)
            Dim okPred As Boolean = (pos = 1) OrElse Not JeZnakNazvu(Mid(Seznam, pos - 1, 1))
            Dim okZa As Boolean = (za > Len(Seznam)) OrElse Not JeZnakNazvu(Mid(Seznam, za, 1))
            If okPred AndAlso okZa Then Return True
            ' Searching again from one past the last hit also finds overlapping occurrences.
            pos = InStr(pos + 1, Seznam, Klic)
        Loop
        Return False
    End Function

    ''' <summary>
    ''' Letters, digits and underscore count as name characters. Anything else separates names. Znak
    ''' must have at least one character.
    ''' </summary>
    Private Shared Function JeZnakNazvu(Znak As String) As Boolean
        Return Char.IsLetterOrDigit(Znak, 0) OrElse Znak = "_"
    End Function

    Private Sub SetTlacitkaGrid()
        If iVzhled <> -1 Then
            umVzhled.Tools("Delete").SharedProps.Enabled = True
            umVzhled.Tools("CopyToOther").SharedProps.Enabled = True
            umVzhled.Tools("Rename").SharedProps.Enabled = True
        Else
            umVzhled.Tools("Delete").SharedProps.Enabled = False
            umVzhled.Tools("CopyToOther").SharedProps.Enabled = False
            umVzhled.Tools("Rename").SharedProps.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists the columns of every band. A column is skipped if its caption starts with "ID_", is
    ''' blank, or has a key listed in HiddenColumns, except when the caption is exactly "ID". For
    ''' example, "ID_Firma" is skipped and "ID" is shown. The Tag holds "band___key", such as
    ''' "0___Cena". The handlers split it to find the column, so the lookup still works after a
    ''' caption is renamed.
    ''' </summary>
    Private Sub SeznamSloupcu()
        LstSloupce.Items.Clear()
        LstSloupce.CheckBoxes = True

        For i = 0 To iGrid.DisplayLayout.Bands.Count - 1
            For ii = 0 To iGrid.DisplayLayout.Bands(i).Columns.Count - 1

                '-- vlastni filtrovani
                If (Mid(iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Header.Caption, 1, 3) = "ID_" Or
                   ObsahujeSloupec(HidenColumns, iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Key) Or
                   Trim(iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Header.Caption) = "") And
                   (iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Header.Caption <> "ID") Then

                    Continue For

                End If  '--- end vlastni filtrovani

                ' Captions with line breaks are shown on one line.
                Dim oLvwItem As ListViewItem = LstSloupce.Items.Add(Replace(iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Header.Caption, vbCrLf, " "))
                oLvwItem.Tag = CStr(i) & "___" & iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Key

                ' Setting Checked here fires ItemCheck, but this runs while Stopped is set, so
                ' column visibility is not changed back.
                If iGrid.DisplayLayout.Bands(i).Columns.Item(ii).Hidden = False Then
                    oLvwItem.Checked = True
                Else
                    oLvwItem.Checked = False
                End If
            Next
        Next

        If LstSloupce.Items.Count > 0 Then
            LstSloupce.Items.Item(0).Selected = True
        Else
            LblSelectedCol.Text = "---"
            cp_ForeColor.Enabled = False
            cp_BackColor.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the layout popup. The base item goes at position 1, followed by the user's layouts
    ''' for this GUID ordered by Nazev. Tools are created once in the manager's Tools collection and
    ''' reused by key, and only their caption is refreshed. All of them belong to the
    ''' "SelectedLayout" option set, and the item for iVzhled is checked.
    ''' </summary>
    Private Sub NacistSeznamVzhledu()
        Dim cmd As New SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader = Nothing
        Dim sgvTool As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim oPopupMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool = umVzhled.Tools("Vzhled")
' Removing a tool while enumerating the collection invalidates the For Each, so scanning restarts
' from the top after each removal until no "SGV_" item is left.
MazaniFirst:
        For Each oTool As Infragistics.Win.UltraWinToolbars.ToolBase In oPopupMenu.Tools
            If oTool.Key.Contains("SGV_") Then
                ' This removes the tool only from the popup. It stays in umVzhled.Tools, which is
                ' why the Exists checks below find it on later rebuilds.
                oPopupMenu.Tools.Remove(oTool)
                GoTo MazaniFirst
            End If
        Next

        ' A tool must exist in the manager's Tools before InsertTool can place it in the popup by
        ' key.
        If umVzhled.Tools.Exists("SGV_" & "-1") = False Then

            sgvTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SGV_" & "-1")
            sgvTool.SharedProps.Caption = "(základní nastavení)"
            umVzhled.Tools.Add(sgvTool)
            CType(sgvTool, Infragistics.Win.UltraWinToolbars.StateButtonTool).OptionSet = umVzhled.OptionSets.Item("SelectedLayout")
        End If

        If iVzhled = -1 Then CType(umVzhled.Tools("SGV_-1"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True

        oPopupMenu.Tools.InsertTool(1, "SGV_" & "-1")

        cmd = New SqlClient.SqlCommand

        Try
            cmd.Parameters.AddWithValue("@GUID", iGUID)
            cmd.CommandText = "SELECT " & _
                              "     ID, " & _
                              "         Nazev " & _
                              " FROM " & _
                              "    GLOBAL_Seting_User with (nolock) WHERE " & _
                              "     ID_Uzivatel=" & CurrentConnection.mdCurrent.User.ID & " AND " & _
                              "         GUID = @GUID order by Nazev"
            cmd.Connection = Database.Connection

            reader = cmd.ExecuteReader

            Dim i = 0
            Do While reader.Read

                If umVzhled.Tools.Exists("SGV_" & Val(reader.Item("ID"))) = False Then
                    sgvTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SGV_" & Val(reader.Item("ID")))
                    sgvTool.SharedProps.Caption = reader.Item("Nazev") & ""
                    umVzhled.Tools.Add(sgvTool)
                    CType(sgvTool, Infragistics.Win.UltraWinToolbars.StateButtonTool).OptionSet = umVzhled.OptionSets.Item("SelectedLayout")
                Else
                    ' Reused tools get a trimmed caption, while new tools take the name untrimmed.
                    umVzhled.Tools.Item("SGV_" & Val(reader.Item("ID"))).SharedProps.Caption = Trim(reader.Item("Nazev") & "")
                End If
                If Val(reader.Item("ID") & "") = iVzhled Then CType(umVzhled.Tools("SGV_" & Val(reader.Item("ID"))), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True

                ' Saved layouts start at position 2, directly after the base item.
                oPopupMenu.Tools.InsertTool(i + 2, "SGV_" & reader.Item("ID"))
                i = i + 1
            Loop

        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If

        Finally
            Database.Close(reader, cmd)

        End Try

    End Sub

    ''' <summary>
    ''' Set while dropdown panels are being filled. Handlers that test it then skip writing to the
    ''' grid.
    ''' </summary>
    Private Stopped As Boolean = False
    Private Sub UltraToolbarsManager1_ToolValueChanged(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles umVzhled.ToolValueChanged


        Try
            If Stopped Then Exit Sub

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The two entries that SeznamCheckBoxy adds map by index, 0 or 1, to the same two ScrollStyle
    ''' values it reads back from the grid.
    ''' </summary>
    Private Sub CboPosun_ValueChanged(sender As Object, e As EventArgs) Handles CboPosun.ValueChanged
        Try
            If Stopped Then Exit Sub
            If CboPosun.SelectedIndex = 0 Then
                iGrid.DisplayLayout.ScrollStyle = CType(0, Infragistics.Win.UltraWinGrid.ScrollStyle)
            Else
                iGrid.DisplayLayout.ScrollStyle = CType(1, Infragistics.Win.UltraWinGrid.ScrollStyle)
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same override property that SeznamCheckBoxy reads first when it sets the editor
    ''' value.
    ''' </summary>
    Private Sub nmFontSize_ValueChanged(sender As Object, e As EventArgs) Handles nmFontSize.ValueChanged
        Try
            If Stopped Then Exit Sub
            iGrid.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = nmFontSize.Value
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' This handler and the next four do not check Stopped. When SeznamCheckBoxy changes a box, the
    ''' handler runs and writes the mapped value. For example, a ViewStyleBand other than
    ''' OutlookGroupBy becomes Horizontal if the box changes to unchecked.
    ''' </summary>
    Private Sub ChkGroupBy_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGroupBy.CheckedChanged
        Try
            If ChkGroupBy.Checked = True Then
                iGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
            Else
                iGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal
            End If
        Catch
        End Try

    End Sub

    Private Sub ChkAutoFit_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAutoFit.CheckedChanged
        Try
            Select Case ChkAutoFit.Checked
                Case True
                    iGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                Case Else
                    iGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
            End Select
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Filtering is switched on band 0 only. The filter-row option is available only while
    ''' filtering is on.
    ''' </summary>
    Private Sub ChkFiltering_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltering.CheckedChanged
        Try
            If ChkFiltering.Checked = True Then
                iGrid.DisplayLayout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                iGrid.DisplayLayout.RefreshFilters()
                chkFilteringRow.Enabled = True
            Else
                iGrid.DisplayLayout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                iGrid.DisplayLayout.RefreshFilters()
                chkFilteringRow.Enabled = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' A checked box shows a filter row with a 5-pixel separator. Unchecking returns to filter
    ''' icons in the headers.
    ''' </summary>
    Private Sub chkFilteringRow_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilteringRow.CheckedChanged
        Try
            If chkFilteringRow.Checked = True Then
                iGrid.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                iGrid.DisplayLayout.RefreshFilters()
                iGrid.DisplayLayout.Override.SpecialRowSeparator = CType(2147483646, Infragistics.Win.UltraWinGrid.SpecialRowSeparator)
                iGrid.DisplayLayout.Override.SpecialRowSeparatorHeight = 5
            Else
                iGrid.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.HeaderIcons
                iGrid.DisplayLayout.RefreshFilters()
            End If
        Catch
        End Try
    End Sub

    Private Sub ChkLocking_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLocking.CheckedChanged
        Try
            If ChkLocking.Checked = True Then
                iGrid.DisplayLayout.Override.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.Button
            Else
                iGrid.DisplayLayout.Override.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.None
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Applies the colour to the column of the first selected item. With no selection, the index
    ''' access throws and the empty Catch swallows it.
    ''' </summary>
    Private Sub cp_ForeColor_ColorChanged(sender As Object, e As EventArgs) Handles cp_ForeColor.ColorChanged
        Try
            If Stopped Then Exit Sub
            Dim i As Integer = Split(Trim(LstSloupce.SelectedItems.Item(0).Tag), "___")(0)
            Dim k As String = Split(Trim(LstSloupce.SelectedItems.Item(0).Tag), "___")(1)
            iGrid.DisplayLayout.Bands(i).Columns(k).CellAppearance.ForeColor = cp_ForeColor.Color

        Catch
        End Try
    End Sub

    Private Sub cp_BackColor_ColorChanged(sender As Object, e As EventArgs) Handles cp_BackColor.ColorChanged
        Try
            If Stopped Then Exit Sub
            Dim i As Integer = Split(Trim(LstSloupce.SelectedItems.Item(0).Tag), "___")(0)
            Dim k As String = Split(Trim(LstSloupce.SelectedItems.Item(0).Tag), "___")(1)
            iGrid.DisplayLayout.Bands(i).Columns(k).CellAppearance.BackColor = cp_BackColor.Color
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Reflects the grid's current settings into the option controls. It runs from
    ''' BeforeToolDropdown with Stopped set.
    ''' </summary>
    Private Sub SeznamCheckBoxy()

        If iGrid.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None Then
            ChkAutoFit.Checked = False
        Else
            ChkAutoFit.Checked = True
        End If

        If iGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy Then
            ChkGroupBy.Checked = True
        Else
            ChkGroupBy.Checked = False
        End If

        If iGrid.DisplayLayout.Override.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.Button Then
            ChkLocking.Checked = True
        Else
            ChkLocking.Checked = False
        End If

        If iGrid.DisplayLayout.Bands(0).Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True Then
            ChkFiltering.Checked = True
        Else
            ChkFiltering.Checked = False
        End If

        If iGrid.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow Then
            chkFilteringRow.Checked = True
        Else
            chkFilteringRow.Checked = False
        End If

        ' The cell size from the layout override is shown; when it is unset the base size is used.
        ' A font size of 0 means no size is set, and the editor then shows 8. The editor accepts 1
        ' to 26.
        nmFontSize.Value = IIf(iGrid.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints <> 0, iGrid.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints, IIf(iGrid.DisplayLayout.Appearance.FontData.SizeInPoints = 0, 8, iGrid.DisplayLayout.Appearance.FontData.SizeInPoints))

        ' Both entries carry the same value, so selection works only by index, 0 or 1.
        CboPosun.Items.Clear()
        CboPosun.Items.Add(1, Translator.LocalizedStringByKey("<LS:1328#>"))
        CboPosun.Items.Add(1, Translator.LocalizedStringByKey("<LS:1329#>"))
        If iGrid.DisplayLayout.ScrollStyle = CType(0, Infragistics.Win.UltraWinGrid.ScrollStyle) Then
            CboPosun.SelectedIndex = 0
        Else
            CboPosun.SelectedIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' e.Label is Nothing when the edit is cancelled. Only the header caption changes. The key in
    ''' Tag stays the same, so later lookups still find the column.
    ''' </summary>
    Private Sub LstSloupce_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles LstSloupce.AfterLabelEdit
        Try
            If Stopped Then Exit Sub
            If e.Label Is Nothing Then Exit Sub
            Dim i As Integer = Split(Trim(LstSloupce.Items(e.Item).Tag), "___")(0)
            Dim k As String = Split(Trim(LstSloupce.Items(e.Item).Tag), "___")(1)
            iGrid.DisplayLayout.Bands(i).Columns(k).Header.Caption = e.Label
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes, so NewValue holds the coming state. Checked means
    ''' visible and unchecked means hidden.
    ''' </summary>
    Private Sub LstSloupce_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles LstSloupce.ItemCheck
        Try
            If Stopped Then Exit Sub
            Dim i As Integer = Split(Trim(LstSloupce.Items(e.Index).Tag), "___")(0)
            Dim k As String = Split(Trim(LstSloupce.Items(e.Index).Tag), "___")(1)

            If e.NewValue = CheckState.Checked Then
                iGrid.DisplayLayout.Bands(i).Columns(k).Hidden = False
            Else
                iGrid.DisplayLayout.Bands(i).Columns(k).Hidden = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected column's caption and loads its colours into the pickers. Those
    ''' assignments raise ColorChanged, which writes the same colours back to the column.
    ''' </summary>
    Private Sub LstSloupce_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstSloupce.SelectedIndexChanged
        Try
            If Stopped Then Exit Sub
            If LstSloupce.SelectedItems.Count > 0 Then
                Dim i As Integer = Split(Trim(LstSloupce.SelectedItems.Item(0).Tag), "___")(0)
                Dim k As String = Split(Trim(LstSloupce.SelectedItems.Item(0).Tag), "___")(1)

                LblSelectedCol.Text = Translator.LocalizedStringByKey("<LS:1330#>") & iGrid.DisplayLayout.Bands(i).Columns(k).Header.Caption
                cp_ForeColor.Enabled = True
                cp_BackColor.Enabled = True
                cp_ForeColor.Color = iGrid.DisplayLayout.Bands(i).Columns(k).CellAppearance.ForeColor
                cp_BackColor.Color = iGrid.DisplayLayout.Bands(i).Columns(k).CellAppearance.BackColor
            Else
                LblSelectedCol.Text = "---"
                cp_ForeColor.Enabled = False
                cp_BackColor.Enabled = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Any resize snaps the control back to 75 by 22 pixels, and the button fills it.
    ''' </summary>
    Private Sub IxlezaCaptionSublist_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Try
            Me.Size = New System.Drawing.Size(75, 22)
            btnVzhled.Dock = DockStyle.Fill
        Catch
        End Try

    End Sub

End Class
