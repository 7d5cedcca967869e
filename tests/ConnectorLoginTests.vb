Imports System.IO
Imports System.Windows.Forms
Imports Core.DBConnector
Imports Xunit

''' <summary>
''' 001's connection file (.ns) written by the editor and read back by GetConnectFile, and 002's
''' login dialog against the SQL Server stand-in (IXLEZA_SQL, IXLEZA_SQL_DB; seeded admin/admin).
''' </summary>
<Collection("WinForms")>
Public Class ConnectorLoginTests

    ''' <summary>
    ''' The registry application name 001 uses (My.Application.Info.ProductName: the entry
    ''' assembly's product, else the calling assembly's).
    ''' </summary>
    Private Shared Function ProductName() As String
        ' GetEntryAssembly can return Nothing, for example when the process was not started from a
        ' managed executable. In that case the DBConnector assembly is used, which gives the
        ' fallback the summary describes.
        Dim asm = If(Reflection.Assembly.GetEntryAssembly(), GetType(DBConnector).Assembly)
        Dim attr = CType(Attribute.GetCustomAttribute(asm, GetType(Reflection.AssemblyProductAttribute)), Reflection.AssemblyProductAttribute)
        ' An assembly without an AssemblyProductAttribute gives an empty application name, and
        ' every registry call below then uses that empty name.
        Return If(attr Is Nothing, "", attr.Product)
    End Function

    ''' <summary>
    ''' Saves with SCRIPT_PATH pointing at a fresh folder and restores the old value afterwards.
    ''' </summary>
    Private Shared Function SaveThroughEditor(ByVal fill As Action(Of FrmConnectFileEdit), ByVal folder As String) As String
        ' The current SCRIPT_PATH is kept so the Finally block can put the registry back even when
        ' fill or Ulozit throws.
        Dim old = GetSetting(ProductName(), "START_RUN_SCRIPT", "SCRIPT_PATH", "")
        SaveSetting(ProductName(), "START_RUN_SCRIPT", "SCRIPT_PATH", folder)
        Try
            ' No dialog is shown. The form is created, filled by the caller and saved with Ulozit,
            ' then disposed, so fill must set every field it needs before it returns.
            Using frm As New FrmConnectFileEdit
                fill(frm)
                frm.Ulozit()
            End Using
        Finally
            ' An empty old value counts as "no setting", so the key is deleted rather than written
            ' back. This means a value that was stored as an empty string is also removed.
            If old = "" Then
                DeleteSetting(ProductName(), "START_RUN_SCRIPT", "SCRIPT_PATH")
            Else
                SaveSetting(ProductName(), "START_RUN_SCRIPT", "SCRIPT_PATH", old)
            End If
        End Try
        ' The folder is returned unchanged. Callers build the file path themselves as the folder,
        ' the name field and ".ns".
        Return folder
    End Function

    <Fact>
    Public Sub ConnectFileSavedByTheEditorReadsBackEncrypted()
        ' Each test gets a new GUID-named folder ("N" format is 32 hex digits with no dashes), so
        ' a file left by an earlier run can never be read back by mistake.
        Dim folder = Path.Combine(Path.GetTempPath(), "ns-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        SaveThroughEditor(Sub(frm)
                              ' The spaces around the name are kept on purpose. The test expects
                              ' the file "Pobocka.ns" and FileName "Pobocka", so the editor must
                              ' trim the name when saving.
                              frm.TxtNazev.Text = " Pobocka "
                              frm.txtSvrDB.Text = "127.0.0.1,14350"
                              frm.txtDatabase.Text = "IXLEZA"
                              frm.txtLoginDB.Text = "sa"
                              frm.txtPwdDB.Text = "tajne"
                              frm.TxtTimeoutDB.Value = 7
                              frm.chkSameDataSource.Checked = True
                          End Sub, folder)

        Dim file = Path.Combine(folder, "Pobocka.ns")
        Assert.True(IO.File.Exists(file))
        ' The raw bytes are decoded only to search for substrings. Both checks pass only if the
        ' password and the word LoginScript never appear as readable text in the file.
        Dim raw = System.Text.Encoding.UTF8.GetString(IO.File.ReadAllBytes(file))
        Assert.DoesNotContain("LoginScript", raw)
        Assert.DoesNotContain("tajne", raw)

        ' GetConnectFile must restore every value that was typed into the editor, including the
        ' password that is not readable in the file.
        Dim cf = DBConnector.GetConnectFile(file)
        Assert.Equal("Pobocka", cf.FileName)
        Assert.Equal("127.0.0.1,14350", cf.DBServerName)
        Assert.Equal("IXLEZA", cf.DBDatabaseName)
        Assert.Equal("sa", cf.DBUserName)
        Assert.Equal("tajne", cf.DBUserPwd)
        Assert.Equal(7, cf.DBConTimeout)
        ' "Same datasource" copies the data connection into the files one.
        Assert.Equal("127.0.0.1,14350", cf.DBFilesServerName)
        Assert.Equal("IXLEZA", cf.DBFilesDatabaseName)
        Assert.Equal("sa", cf.DBFilesUserName)
        Assert.Equal("tajne", cf.DBFilesUserPwd)
        Assert.Equal(7, cf.DBFilesConTimeout)
    End Sub

    <Fact>
    Public Sub EditorLoadsAFileAndSavesAnotherFilesConnection()
        Dim folder = Path.Combine(Path.GetTempPath(), "ns-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        SaveThroughEditor(Sub(frm)
                              frm.TxtNazev.Text = "Centrala"
                              frm.txtSvrDB.Text = "127.0.0.1,14350"
                              frm.txtDatabase.Text = "DATA"
                              frm.txtLoginDB.Text = "sa"
                              frm.txtPwdDB.Text = "x"
                              frm.chkSameDataSource.Checked = True
                          End Sub, folder)
        ' "Centrala" has no spaces, so the file name is the name field plus ".ns".
        Dim file = Path.Combine(folder, "Centrala.ns")

        ' Reopen in the editor (as FrmConnectFiles' Edit does), untick "same datasource" and give
        ' the files their own database.
        SaveThroughEditor(Sub(frm)
                              ' Nacist loads an existing file into the same fields. The two
                              ' asserts confirm the round trip before anything is changed.
                              frm.Nacist(file)
                              Assert.Equal("DATA", frm.txtDatabase.Text)
                              Assert.True(frm.chkSameDataSource.Checked)
                              ' The files server field is never filled here, yet the read-back
                              ' still expects the data server for the files connection. That value
                              ' must therefore come from the loaded file or be carried over when
                              ' the box is unticked.
                              frm.chkSameDataSource.Checked = False
                              frm.txtDatabaseFiles.Text = "SOUBORY"
                              frm.txtLoginFiles.Text = "files"
                          End Sub, folder)

        ' The same path is read again, so the second save must have overwritten the file that has
        ' the same name.
        Dim cf = DBConnector.GetConnectFile(file)
        Assert.Equal("DATA", cf.DBDatabaseName)
        Assert.Equal("SOUBORY", cf.DBFilesDatabaseName)
        Assert.Equal("files", cf.DBFilesUserName)
        Assert.Equal("127.0.0.1,14350", cf.DBFilesServerName)
    End Sub

    <Fact>
    Public Sub TranslateContainerGoesOnPastAControlWhoseTagIsNotText()
        Using frm As New Form
            ' The label with an Integer Tag is added before the label with a text tag.
            ' TranslateContainer must skip a Tag that is not a String instead of stopping or
            ' failing, and the second label's text proves that it went on.
            Dim numbered As New Label With {.Tag = 5, .Text = "x"}
            Dim tagged As New Label With {.Tag = "<LS:53#>", .Text = "x"}
            frm.Controls.Add(numbered)
            frm.Controls.Add(tagged)
            Core.DBConnector.Translator.TranslateContainer(frm)
            ' The expected text is taken from LocalizedStringByKey rather than written as a
            ' literal, so the test does not depend on the contents of the text table.
            Assert.Equal(Core.DBConnector.Translator.LocalizedStringByKey("<LS:53#>"), tagged.Text)
        End Using
    End Sub

    ' ---------------- Login dialog against the SQL Server stand-in ----------------

    Private Shared Sub UseStandIn()
        Dim cf As New DBConnector.ConnectFile
        ' With two arguments, If returns the environment value when it is set and the default
        ' otherwise. The same applies to the database name.
        cf.DBServerName = If(Environment.GetEnvironmentVariable("IXLEZA_SQL"), "127.0.0.1,14330")
        cf.DBDatabaseName = If(Environment.GetEnvironmentVariable("IXLEZA_SQL_DB"), "IXLEZA")
        cf.DBUserName = "sa"
        cf.DBUserPwd = "sa"
        ' ActiveConnectFile is shared state. It is set again before every login run because
        ' another test may have replaced it.
        Connections.ActiveConnectFile = cf
    End Sub

    ''' <summary>
    ''' Shows dlgLogin with the given name and password, presses OK, closes every message box
    ''' that appears (collecting its text) and cancels the dialog if it is still open afterwards.
    ''' </summary>
    Private Shared Function RunLogin(ByVal name As String, ByVal password As String, ByVal messages As List(Of String)) As DialogResult
        UseStandIn()
        ' User is cleared first so that a login from an earlier test cannot make a refused login
        ' look successful.
        Core.Login.User = Nothing
        Using dlg As New Core.Login.dlgLogin
            ' Index 0 is chosen in both combo boxes. The seeded-user test expects
            ' InterfaceTypes.Standard, so index 0 of CboRozhrani must lead to that type.
            dlg.CboRozhrani.SelectedIndex = 0
            dlg.CboZpusobPrihlaseni.SelectedIndex = 0
            dlg.txtJmeno.Text = name
            dlg.txtHeslo.Text = password
            Dim ticks As Integer = 0
            Dim okPressed As Boolean = False
            ' A WinForms Timer raises Tick on the UI thread, and ShowDialog keeps pumping messages
            ' while it waits, so this handler can drive the dialog while ShowDialog blocks. At 150
            ' ms per tick, 20 ticks is about 3 seconds.
            Dim t As New Timer With {.Interval = 150}
            AddHandler t.Tick, Sub()
                                   ticks += 1
                                   ' OpenForms is copied to a list first because closing a form
                                   ' changes the collection during the loop.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' Every other visible form, such as a message box, is
                                       ' closed and its text is recorded. This runs before the OK
                                       ' step, so a box raised by the click is caught on a later
                                       ' tick.
                                       If f IsNot dlg AndAlso f.Visible Then
                                           messages.Add(MessageText(f))
                                           f.Close()
                                       End If
                                   Next
                                   If Not okPressed AndAlso dlg.Visible Then
                                       okPressed = True
                                       ' The click is queued with BeginInvoke so it runs after
                                       ' this Tick handler has returned. A message box raised by
                                       ' the click then runs its own message loop, in which later
                                       ' ticks can still find it and close it.
                                       dlg.BeginInvoke(New MethodInvoker(Sub() dlg.BtnOK.PerformClick()))
                                   ElseIf ticks > 20 AndAlso dlg.Visible Then
                                       dlg.DialogResult = DialogResult.Cancel
                                   End If
                               End Sub
            t.Start()
            Dim result = dlg.ShowDialog()
            ' The timer is stopped before the dialog is disposed, so no tick can touch a disposed
            ' form.
            t.Stop()
            Return result
        End Using
    End Function

    ''' <summary>
    ''' The text of a message box form: Mono keeps it in a private string field, not in Text.
    ''' </summary>
    Private Shared Function MessageText(ByVal f As Form) As String
        ' GetFields with NonPublic returns only the form's own type's private fields, not those of
        ' its base types. The first non-empty String field whose name contains "text" and that
        ' differs from the caption is taken as the message.
        For Each fi In f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If fi.FieldType Is GetType(String) AndAlso fi.Name.ToLower().Contains("text") Then
                Dim v = CStr(fi.GetValue(f))
                If Not String.IsNullOrEmpty(v) AndAlso v <> f.Text Then Return v
            End If
        Next
        ' The first fallback is the first child control with text that is not a Button, so a
        ' button caption such as OK is never returned as the message.
        For Each c As Control In f.Controls
            If c.Text <> "" AndAlso Not TypeOf c Is Button Then Return c.Text
        Next
        ' The last fallback is the window caption.
        Return f.Text
    End Function

    <Fact>
    Public Sub SeededUserLogsIn()
        Dim messages As New List(Of String)
        Dim result = RunLogin("admin", "admin", messages)
        ' A successful login must produce no message box at all.
        Assert.Empty(messages)
        Assert.Equal(DialogResult.OK, result)
        Assert.NotNull(Core.Login.User)
        Assert.True(Core.Login.User.ID > 0)
        Assert.True(Core.Login.User.IDAccount > 0)
        Assert.Equal(Core.Login.Enums.InterfaceTypes.Standard, Core.Login.User.InterfaceType)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim messages As New List(Of String)
        Dim result = RunLogin("admin", "spatne", messages)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Null(Core.Login.User)
        ' The refusal texts are looked up by number through Translator, so the expected wording
        ' always follows the text table.
        Assert.Contains(Core.Login.Translator.LocalizedString(20), messages)
    End Sub

    <Fact>
    Public Sub EmptyNameIsRefusedBeforeTheDatabase()
        Dim messages As New List(Of String)
        ' An empty name with a valid password must give text 18. This is a different text from the
        ' wrong-password case, which gives text 20.
        Dim result = RunLogin("", "admin", messages)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Null(Core.Login.User)
        Assert.Contains(Core.Login.Translator.LocalizedString(18), messages)
    End Sub

    <Fact>
    Public Sub UnknownUserIsRefused()
        Dim messages As New List(Of String)
        Dim result = RunLogin("nikdo", "x", messages)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Null(Core.Login.User)
        Assert.Contains(Core.Login.Translator.LocalizedString(21), messages)
    End Sub

    <Fact>
    Public Sub BlockedModulesListBecomesKeyedCollection()
        ' "Sklad;Doklady;Sklad;" gives 2 entries. The repeated Sklad is kept once, and the empty
        ' piece after the trailing ";" is dropped. The empty string gives an empty collection.
        Dim col = Core.Login.UserSetting.GetUserBlockedModules("Sklad;Doklady;Sklad;")
        Assert.Equal(2, col.Count)
        Assert.True(col.Contains("Doklady"))
        Assert.False(col.Contains(""))
        Assert.Equal(0, Core.Login.UserSetting.GetUserBlockedModules("").Count)
    End Sub
End Class
