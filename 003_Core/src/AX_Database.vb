' A user control that lets the user pick a data source type and a file or database name, open an
' ADO connection, and browse its tables. The user flow is: Load fills the provider list, BtnSelDB
' puts a file path into TxtConString, and BtnDBOpen builds a connection string from that path and
' opens iConnection. Opening then fills CboDatabase with the table names through an ADOX catalog,
' and choosing a table reopens iRecordset and raises OnDbChange. GetFields and Table read the
' current table choice, and the events tell the host when the database opens, closes or changes
' table.
Imports System.Windows.Forms
Imports ADODB
Public Class AX_Database
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Shared by opening, closing, catalog reading, GetFields and the table recordset, so all of
    ''' them see the same open or closed state.
    ''' </summary>
    Public iConnection As Connection = New Connection
    ''' <summary>
    ''' Reopened with every table chosen in CboDatabase, so it always holds the rows of the most
    ''' recent choice.
    ''' </summary>
    Public iRecordset As Recordset = New Recordset


    ''' <summary>
    ''' Each provider has a pair of constants, and BuildConString places the database name between
    ''' the _1 prefix and the _2 suffix.
    ''' </summary>
    Public Const DRIVER_DBASE_1 As String = "Provider = MSDASQL.1;Persist Security Info=False;Extended Properties=DSN=Soubory dBase;DBQ="
    Public Const DRIVER_DBASE_2 As String = ";DriverId=533;MaxBufferSize=2048;PageTimeout=5;"
    Public Const DRIVER_EXCEL_1 As String = "Provider=MSDASQL.1;Persist Security Info=False;Extended Properties=DSN=Soubory Excel;DBQ="
    Public Const DRIVER_EXCEL_2 As String = ";DriverId=790;MaxBufferSize=2048;PageTimeout=5;"
    Public Const DRIVER_JET351_1 As String = "Provider=Microsoft.Jet.OLEDB.3.51;Persist Security Info=False;Data Source="
    Public Const DRIVER_JET351_2 As String = ";"
    Public Const DRIVER_JET40_1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source="
    Public Const DRIVER_JET40_2 As String = ";"
    Public Const DRIVER_SQL_1 As String = "Provider=SQLOLEDB.1;Persist Security Info=False;Initial Catalog="
    Public Const DRIVER_SQL_2 As String = ";Data Source="

    ''' <summary>
    ''' Maps the provider index to a connection string. For example, BuildConString(3, "data.mdb",
    ''' "") gives DRIVER_JET40_1 &amp; "data.mdb" &amp; ";". The user name is not used here, because
    ''' BtnDBOpen passes the user name and password to Open separately.
    ''' </summary>
    Public Function BuildConString(ByVal DRIVER_ID As Int32, ByVal DBNAME As String, ByVal USERNAME As String) As String
        Dim DB As String = ""
        Try
            Select Case DRIVER_ID
                Case 0 'Dbase
                    DB = DRIVER_DBASE_1 & DBNAME & DRIVER_DBASE_2
                Case 1 'Excel
                    DB = DRIVER_EXCEL_1 & DBNAME & DRIVER_EXCEL_2
                Case 2
                    DB = DRIVER_JET351_1 & DBNAME & DRIVER_JET351_2
                Case 3
                    DB = DRIVER_JET40_1 & DBNAME & DRIVER_JET40_2
                ' Index 4 does nothing, so DB keeps its empty start value and the method returns
                ' "" just as it does for any unknown index.
                Case 4
                Case Else
                    DB = ""
            End Select
        Catch
            DB = ""
        End Try
        Return DB

    End Function

    ''' <summary>
    ''' The item keys 0 to 4 must stay in the same order as the cases in BuildConString, because
    ''' CboProvider.SelectedIndex is passed straight in as DRIVER_ID.
    ''' </summary>
    Private Sub AX_Database_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CboProvider.Items.Add(0, "Soubory DBase")
            CboProvider.Items.Add(1, "Soubory Excel")
            CboProvider.Items.Add(2, "Databáze MS JET 3.51")
            CboProvider.Items.Add(3, "Databáze MS JET 4.0")
            CboProvider.Items.Add(4, "Databáze MS SQL")
            CboProvider.SelectedIndex = 0
        Catch
        End Try
    End Sub


    'Udalosti a typy
    Public Event OnDbChange()
    ''' <summary>
    ''' Sets the file filter to match the chosen provider. A path is written into TxtConString only
    ''' when the dialog returns OK, and that text is what BtnDBOpen opens.
    ''' </summary>
    Private Sub BtnSelDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSelDB.Click
        Try
            Select Case CboProvider.SelectedIndex
                Case 0
                    OpenFileDialog1.Filter = "DBase (*.dbf)|*.dbf"
                Case 1
                    OpenFileDialog1.Filter = "Microsoft Excel (*.xls)|*.xls"
                Case 2
                    OpenFileDialog1.Filter = "Access database 3.51 (*.mdb)|*.mdb"
                Case 3
                    OpenFileDialog1.Filter = "Access database 3.51 (*.mdb)|*.mdb"
                Case 4
            End Select
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                TxtConString.Text = OpenFileDialog1.FileName
            End If
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod(), True)
        End Try
    End Sub
    Public ReadOnly Property Connection() As ADODB.Connection
        Get
            Return Me.iConnection
        End Get
    End Property
    Public ReadOnly Property Recordest() As ADODB.Recordset
        Get
            Return Me.iRecordset
        End Get
    End Property
    ''' <summary>
    ''' Fills the given combo with the column names of the selected table, keyed by column position.
    ''' It reads them from a one-row query, so no other rows are fetched. If the connection is not
    ''' open, the combo is simply left empty, and it is also emptied on any error.
    ''' </summary>
    Public Sub GetFields(ByVal cDbo As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        Try
            With cDbo
                Dim sRs As ADODB.Recordset
                Dim A As Integer
                .Items.Clear()
                If iConnection.State = 1 Then
                    sRs = New ADODB.Recordset
                    ' Closing brackets in the table name are doubled, so a table named a]b becomes
                    ' [a]]b] in the query.
                    sRs.Open("SELECT TOP 1 * from [" & Replace(CboDatabase.SelectedItem.DisplayText, "]", "]]") & "]", iConnection, 3, 3)
                    For A = 0 To sRs.Fields.Count - 1
                        .Items.Add(A, sRs.Fields(A).Name)
                    Next
                End If
            End With
        Catch
            cDbo.Items.Clear()
        End Try
    End Sub
    Public Property p_DatabaseName() As String
        Get
            Return TxtConString.Text
        End Get
        Set(ByVal value As String)
            TxtConString.Text = value
        End Set
    End Property
    Public Event OnDatabaseOpen()
    Public Event OnDatabaseClose()
    ''' <summary>
    ''' On success, this swaps the button states, loads the table list and then raises
    ''' OnDatabaseOpen, so handlers of that event already find the tables filled in.
    ''' </summary>
    Private Sub BtnDBOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDBOpen.Click
        Try
            iConnection.Open(BuildConString(CboProvider.SelectedIndex, TxtConString.Text, TxtUserName.Text), TxtUserName.Text, TxtPWD.Text)
            LblDBState.Text = "Otevřeno."
            BtnClose.Enabled = True
            BtnDBOpen.Enabled = False
            NacistTabulky()
            RaiseEvent OnDatabaseOpen()
        Catch
            ' Any failure shows the error number, closes a connection that may be half open (State
            ' 1), and resets the controls to the closed state before raising OnDatabaseClose.
            LblDBState.Text = "Chyba : " & Err.Number
            Try
                If iConnection.State = 1 Then iConnection.Close()
            Catch
            End Try
            BtnClose.Enabled = False
            BtnDBOpen.Enabled = True
            CboDatabase.Items.Clear()
            RaiseEvent OnDatabaseClose()
        End Try
    End Sub
    ''' <summary>
    ''' The buttons, label and table list are reset after the Try, so the UI shows the closed state
    ''' even when Close fails.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Try
            iConnection.Close()
            RaiseEvent OnDatabaseClose()
        Catch
            'Chyba pri zavreni db
        End Try
        BtnClose.Enabled = False
        BtnDBOpen.Enabled = True
        LblDBState.Text = "Zavřeno."
        CboDatabase.Items.Clear()
    End Sub
    ''' <summary>
    ''' Lists every table that the ADOX catalog reports through iConnection, keyed by its position
    ''' in the catalog.
    ''' </summary>
    Private Sub NacistTabulky()
        Try
            Dim ICatalog As New ADOX.Catalog, A As Integer
            ICatalog.ActiveConnection = iConnection
            CboDatabase.Clear()
            For A = 0 To ICatalog.Tables.Count - 1
                CboDatabase.Items.Add(A, ICatalog.Tables(A).Name)
            Next
        Catch
            ' Only these two error numbers get a message box. Any other error is rethrown to the
            ' caller, which in BtnDBOpen lands in its Catch.
            If Err.Number = -2147217865 Then
                MsgBox("Zdrojovou tabulku nelze nalézt.", MsgBoxStyle.Information)
            ElseIf Err.Number = -2147467259 Then
                CboDatabase.Clear()
                MsgBox("Zdrojovou databázi nelze nalézt .", MsgBoxStyle.Information)
            Else
                Throw
            End If
        End Try
    End Sub
    Private Sub CboDatabase_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboDatabase.ValueChanged
        Try
            ' Closes the recordset left from the previous table first. The inner Try swallows the
            ' error raised when none is open.
            Try : iRecordset.Close() : Catch : End Try
            iRecordset.Open("SELECT * from [" & Replace(CboDatabase.SelectedItem.DisplayText, "]", "]]") & "]", iConnection, 3, 3)
            LblTabulka.Text = iRecordset.RecordCount & " záznamů."
            RaiseEvent OnDbChange()
        Catch : Try : iRecordset.Close() : Catch : End Try : LblTabulka.Text = "Není k dispozici"
        End Try
    End Sub
    ''' <summary>
    ''' Returns "" when no table is selected, because reading SelectedItem then fails and the Catch
    ''' handles it.
    ''' </summary>
    Public ReadOnly Property Table() As String
        Get
            Try
                Return CboDatabase.SelectedItem.DisplayText
            Catch
                Return ""
            End Try
        End Get
    End Property
End Class
