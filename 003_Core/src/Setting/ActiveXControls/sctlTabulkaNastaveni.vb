' Shared base of the settings panels written for frmNastaveni's missing sections (sctlSharedTasks, sctlSetMzdy,
' sctlMzdySkupiny, ...): one settings table shown in a grid, edited in place and saved row by row.
' New rows get their ID from Database.NewID and are then filled by UPDATE, as the rest of Core does.
Imports System.Data.SqlClient

Namespace Setting.ActiveXControls
    Public Class sctlTabulkaNastaveni
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Protected and WithEvents, so derived panels can adjust the grid and handle its events
        ''' too.
        ''' </summary>
        Protected WithEvents Grd As New DataGridView
        Private iTabulka As String
        Private iSloupecFiltru As String
        ''' <summary>
        ''' Remembers the value passed to the last Nacist(HodnotaFiltru). The parameterless Nacist
        ''' reuses it, and SaveSetting writes it into new rows. While it is Nothing it is sent as
        ''' DBNull, and a SQL "=" comparison with NULL matches no rows.
        ''' </summary>
        Private iHodnotaFiltru As Object
        Private iRazeni As String
        Private iData As DataTable
        Private iZmeneno As Boolean

        Public Event SettingChange()

        Public Sub New()
            Grd.Dock = DockStyle.Fill
            Grd.AllowUserToAddRows = True
            Grd.AllowUserToDeleteRows = True
            Grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.Controls.Add(Grd)
            Me.Size = New Size(600, 400)
        End Sub

        ''' <summary>
        ''' Names the table (it must have an integer ID column); a filter column keeps the rows of one owner
        ''' (e.g. ID_Skupina) and is filled in on new rows.
        ''' </summary>
        Protected Sub Nastav(ByVal Tabulka As String, Optional ByVal SloupecFiltru As String = "", Optional ByVal Razeni As String = "ID")
            ' Only stores the names. A derived constructor must call this before LoadSetting,
            ' because Nacist builds its SELECT from these values. The table, filter column and
            ' ordering go into the SQL text as they are; only the filter value is passed as a
            ' parameter.
            iTabulka = Tabulka
            iSloupecFiltru = SloupecFiltru
            iRazeni = Razeni
        End Sub

        Public ReadOnly Property AllowSave() As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property Zmeneno() As Boolean
            Get
                Return iZmeneno
            End Get
        End Property

        Public Sub LoadSetting()
            Nacist()
        End Sub

        Public Sub Nacist()
            Nacist(iHodnotaFiltru)
        End Sub

        Public Sub Nacist(ByVal HodnotaFiltru As Object)
            iHodnotaFiltru = HodnotaFiltru
            Dim cmd As New SqlCommand
            cmd.Connection = NETCore.Database.Connection
            If iSloupecFiltru <> "" Then
                cmd.CommandText = "SELECT * FROM " & iTabulka & " WHERE " & iSloupecFiltru & "=@Filtr ORDER BY " & iRazeni
                cmd.Parameters.AddWithValue("@Filtr", If(HodnotaFiltru, DBNull.Value))
            Else
                cmd.CommandText = "SELECT * FROM " & iTabulka & " ORDER BY " & iRazeni
            End If
            iData = New DataTable
            Try
                ' The Finally block closes the command even if the reader throws. In that case
                ' iData is left as the new empty table.
                iData.Load(cmd.ExecuteReader)
            Finally
                NETCore.Database.Close(cmd)
            End Try
            ' Columns loaded from the schema can arrive read-only or not-null. Clearing both lets
            ' the grid edit every column and add rows with blank cells. The database still applies
            ' its own rules when the rows are saved.
            For Each c As DataColumn In iData.Columns
                c.ReadOnly = False
                c.AllowDBNull = True
            Next
            Grd.DataSource = iData
            ' ID is locked because SaveSetting assigns it to new rows.
            If Grd.Columns.Contains("ID") Then Grd.Columns("ID").ReadOnly = True
            If iSloupecFiltru <> "" AndAlso Grd.Columns.Contains(iSloupecFiltru) Then Grd.Columns(iSloupecFiltru).Visible = False
            ' Marks every loaded row Unchanged, so SaveSetting writes only the edits made after
            ' this point.
            iData.AcceptChanges()
            iZmeneno = False
        End Sub

        Public Sub SaveSetting()
            ' Does nothing if the panel was never loaded.
            If iData Is Nothing Then Exit Sub
            ' Commits a cell still being edited, so its value is part of the row states read
            ' below.
            Grd.EndEdit()
            ' Deleted rows stay in Rows until AcceptChanges, so this loop still sees them. Their
            ' ID must be read from the Original version, because the current version is no longer
            ' accessible.
            For Each r As DataRow In iData.Rows
                Select Case r.RowState
                    Case DataRowState.Deleted
                        Dim cmd As New SqlCommand("DELETE FROM " & iTabulka & " WHERE ID=@ID", NETCore.Database.Connection)
                        cmd.Parameters.AddWithValue("@ID", r("ID", DataRowVersion.Original))
                        cmd.ExecuteNonQuery()
                        NETCore.Database.Close(cmd)
                    Case DataRowState.Added
                        ' Zapsat issues only an UPDATE. An added row is therefore stored only if a
                        ' record with NewID exists by the time Zapsat runs.
                        Dim NewID As Integer = NETCore.Database.NewID(iTabulka)
                        ' The owner column is filled before Zapsat, so the new row is written
                        ' under the filter value of the last load.
                        If iSloupecFiltru <> "" Then r(iSloupecFiltru) = If(iHodnotaFiltru, DBNull.Value)
                        Zapsat(r, NewID)
                        ' The new ID is written into the row so the grid shows it. AcceptChanges
                        ' then marks the row Unchanged.
                        r("ID") = NewID
                    Case DataRowState.Modified
                        Zapsat(r, r("ID"))
                End Select
            Next
            ' Added and Modified rows become Unchanged, and Deleted rows are removed. The next
            ' save then sends only newer changes.
            iData.AcceptChanges()
            iZmeneno = False
        End Sub

        Private Sub Zapsat(ByVal r As DataRow, ByVal ID As Integer)
            Dim cmd As New SqlCommand
            Dim casti As New List(Of String)
            Dim i As Integer = 0
            For Each c As DataColumn In iData.Columns
                ' ID is skipped, matched regardless of case, because it is the key in the WHERE
                ' clause. For columns ID, Nazev and Hodnota the SET part becomes
                ' "[Nazev]=@p0,[Hodnota]=@p1".
                If String.Compare(c.ColumnName, "ID", True) = 0 Then Continue For
                casti.Add("[" & c.ColumnName & "]=@p" & i)
                cmd.Parameters.AddWithValue("@p" & i, If(r(c), DBNull.Value))
                i += 1
            Next
            ' A table with no column besides ID has nothing to update.
            If casti.Count = 0 Then Exit Sub
            cmd.CommandText = "UPDATE " & iTabulka & " SET " & String.Join(",", casti.ToArray) & " WHERE ID=@ID"
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.Connection = NETCore.Database.Connection
            cmd.ExecuteNonQuery()
            NETCore.Database.Close(cmd)
        End Sub

        ''' <summary>
        ''' Raised for edits to any cell, including cells in a row the user adds.
        ''' </summary>
        Private Sub Grd_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grd.CellValueChanged
            iZmeneno = True
            RaiseEvent SettingChange()
        End Sub

        Private Sub Grd_UserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles Grd.UserDeletedRow
            iZmeneno = True
            RaiseEvent SettingChange()
        End Sub

        ''' <summary>
        ''' Shows the conversion error and cancels it, so the grid keeps the cell in edit rather
        ''' than throwing.
        ''' </summary>
        Private Sub Grd_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles Grd.DataError
            MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation)
            e.Cancel = True
        End Sub

    End Class
End Namespace
