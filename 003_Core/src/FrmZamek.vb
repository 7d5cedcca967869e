' Shows whether a database record has been signed, by whom and when, in a dialog. The constructor
' stores the record ID, the table and the field set, then calls Nacist at once, so the labels are
' filled before the form is shown. Nacist picks the three column names from the field set, reads
' the row with that ID and fills the three labels. The Storno button closes the dialog with a
' Cancel result.
Imports Vydejky4.Pocty

Public Class FrmZamek
    Dim iIDZaznam As Integer
    Dim iTbl As DBTables
    Dim iFld As DBFields
    Public Sub New(ByVal IDZaznam As Integer, ByVal tbl As DBTables, ByVal Fld As DBFields)
        MyBase.New()
        InitializeComponent()
        iIDZaznam = IDZaznam
        iTbl = tbl
        iFld = Fld
        Nacist()
    End Sub
    ''' <summary>
    ''' The DBFields value only selects which column trio is read: the plain Podepsano columns or
    ''' the PP-prefixed protocol columns.
    ''' </summary>
    Private Sub Nacist()
        Dim FldPodepsano As String = ""
        Dim FldUzivatel As String = ""
        Dim FldDatum As String = ""
        Select Case iFld
            Case DBFields.DefaultField
                FldPodepsano = "Podepsano"
                FldUzivatel = "Podepsano_IDUzivatel"
                FldDatum = "Podepsano_Datum"
            Case DBFields.ProtocolField
                FldPodepsano = "PPPodepsano"
                FldUzivatel = "PPPodepsano_IDUzivatel"
                FldDatum = "PPPodepsano_Datum"
        End Select

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' The table name is the enum member's ToString text, so DBTables member names must match
        ' the table names.
        rs.Open("SELECT * from " & iTbl.ToString & " where ID=" & iIDZaznam, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When no row has this ID, the labels keep their designer text, but the recordset is still
        ' closed below.
        If Not rs.EOF Then
            ' Appending "" turns a database null into an empty string, and Val then gives 0, so
            ' null counts as unsigned; only exactly 1 counts as signed, and a stored 2 takes the
            ' Else branch.
            If Val(rs.Fields(FldPodepsano).Value & "") = 1 Then
                Me.LblText.Text = Translator.LocalizedStringByKey("<LS:2364#>")
                ' The user ID uses the same null handling, so a missing ID reaches JmenoUzivatele
                ' as 0.
                Me.LblUzivatel.Text = Uzivatele.Uzivatel.JmenoUzivatele(CInt(Val(rs.Fields(FldUzivatel).Value & "")), "")
                Me.LblDatum.Text = Trim(rs.Fields(FldDatum).Value & "")
            Else
                Me.LblText.Text = Translator.LocalizedStringByKey("<LS:2365#>")
                Me.LblUzivatel.Text = Translator.LocalizedStringByKey("<LS:2366#>")
                Me.LblDatum.Text = Translator.LocalizedStringByKey("<LS:2366#>")
            End If
        End If
        rs.Close()
        rs = Nothing
    End Sub
    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
