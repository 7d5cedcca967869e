''' <summary>
''' Edits a login script that holds two sets of connection settings, one for data and one for files,
''' and stores it as an encrypted XML file. Nacist decrypts a file and fills the text boxes from the
''' attributes of the LoginScript element under the Ixleza7 root. Pressing OK sets DialogResult,
''' which raises FormClosing; there ValidateForm checks the name and Ulozit writes the same XML
''' shape back to a .ns file. The chkSameDataSource box ties the files settings to the data
''' settings: SetTlacitka locks the files fields, and Ulozit copies the data values into the Files_
''' attributes.
''' </summary>
Public Class FrmConnectFileEdit
    Private Sub Translate()
        Dim oForm As Windows.Forms.Form = Me

        Me.SuspendLayout()
        Translator.TranslateContainer(oForm)

        oForm.Text = Translator.LocalizedString(1)
        Me.ResumeLayout()

    End Sub
    ''' <summary>
    ''' Opens an existing script; Nacist runs after InitializeComponent because it writes into
    ''' controls that must already exist.
    ''' </summary>
    Sub New(ByVal File As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Nacist(File)

    End Sub
    ''' <summary>
    ''' Starts a new script, so every field keeps its designer default until the user fills it in.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Only locks or unlocks the files fields and leaves their text alone; while the box is
    ''' checked, Ulozit ignores that text anyway.
    ''' </summary>
    Private Sub SetTlacitka()
        If chkSameDataSource.Checked Then
            txtSvrFiles.Enabled = False
            txtLoginFiles.Enabled = False
            txtPwdFiles.Enabled = False
            TxtTimeoutFiles.Enabled = False
            txtDatabaseFiles.Enabled = False
        Else
            txtSvrFiles.Enabled = True
            txtLoginFiles.Enabled = True
            txtDatabaseFiles.Enabled = True
            txtPwdFiles.Enabled = True
            TxtTimeoutFiles.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' The trimmed script name must not be blank, because Ulozit uses it as the file name; a name
    ''' of only spaces fails the check just like an empty one.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        If Trim(TxtNazev.Text) = "" Then
            MsgBox("Není zadán název skriptu.", MsgBoxStyle.Information)
            TxtNazev.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Only an OK result saves; Cancel or closing the window another way skips both the check and
    ''' the save.
    ''' </summary>
    Private Sub FrmSkript_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                'test validace formu
                If ValidateForm() Then
                    Ulozit()
                Else
                    ' Cancelling the close keeps the dialog open with the focus on the name field,
                    ' so the user can fix the name and press OK again.
                    e.Cancel = True
                End If
        End Select

    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Setting DialogResult closes the modal dialog through FormClosing (no Close: under Mono it would close again, past a cancelled check).
    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' The Cancel result is set before Close, so FormClosing sees it and skips the save.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub FrmConnectFileEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub chkSameDataSource_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSameDataSource.CheckedChanged
        ' Keeps the enabled state of the files fields in step with the checkbox each time the user
        ' toggles it.
        SetTlacitka()
    End Sub
    ''' <summary>
    ''' The whole file is decrypted into one XML string before parsing. Every attribute read below
    ''' must be present on LoginScript; all twelve are written by Ulozit.
    ''' </summary>
    Public Sub Nacist(ByVal file As String)
        Dim doc As New Xml.XmlDocument
        Dim stXMLString As String

        stXMLString = InterfaceDefinition.CryptoGraphy.DecryptXMLSetting(file)
        doc.LoadXml(stXMLString)

        TxtNazev.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("ScriptName").Value
        txtSvrDB.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Server").Value
        txtDatabase.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Database").Value
        txtLoginDB.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Login").Value
        txtPwdDB.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_Password").Value
        TxtTimeoutDB.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Data_TimeOut").Value


        txtSvrFiles.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Server").Value
        txtDatabaseFiles.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Database").Value
        txtLoginFiles.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Login").Value
        txtPwdFiles.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_Password").Value
        TxtTimeoutFiles.Text = doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("Files_TimeOut").Value
        ' Val reads the stored flag, so "1" checks the box and "0" leaves it unchecked; the
        ' assignment also raises CheckedChanged, which brings the enabled state up to date.
        chkSameDataSource.Checked = IIf(Val(doc.SelectSingleNode("Ixleza7").SelectSingleNode("LoginScript").Attributes("UseSameDatasource").Value & "") = 1, True, False)
    End Sub
    Public Sub Ulozit()
        ' Any failure below jumps to ErrorHandler, which reports Err.Description in a message box
        ' instead of letting the exception escape.
        On Error GoTo ErrorHandler
        ' The folder comes from the SCRIPT_PATH setting in the START_RUN_SCRIPT section, or the
        ' application folder when that is unset; for example, a name of " Report " becomes
        ' "<folder>\Report.ns".
        Dim file As String = GetSetting(My.Application.Info.ProductName, "START_RUN_SCRIPT", "SCRIPT_PATH", My.Application.Info.DirectoryPath) & "\" & Trim(TxtNazev.Text) & ".ns"
        Dim xmlDeRoot As Xml.XmlElement
        Dim xmlDe As Xml.XmlNode
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlDec As Xml.XmlDeclaration

        Dim xmlAtt As Xml.XmlAttribute
        Dim stXMLString As String

        ' Builds the layout that Nacist expects: a declaration, the Ixleza7 root, and a single
        ' LoginScript element that holds every setting as an attribute.
        xmlDec = xmlDoc.CreateXmlDeclaration("1.0", Nothing, Nothing)
        xmlDoc.AppendChild(xmlDec)
        xmlDeRoot = xmlDoc.CreateElement("Ixleza7")
        xmlDoc.AppendChild(xmlDeRoot)

        xmlDe = xmlDoc.CreateElement("LoginScript")
        xmlDeRoot.AppendChild(xmlDe)

        xmlAtt = xmlDoc.CreateAttribute("ScriptName")
        xmlAtt.Value = Trim(TxtNazev.Text & "")
        xmlDe.Attributes.Append(xmlAtt)


        xmlAtt = xmlDoc.CreateAttribute("Data_Server")
        xmlAtt.Value = Trim(txtSvrDB.Text & "")
        xmlDe.Attributes.Append(xmlAtt)

        xmlAtt = xmlDoc.CreateAttribute("Data_Database")
        xmlAtt.Value = Trim(txtDatabase.Text)
        xmlDe.Attributes.Append(xmlAtt)

        xmlAtt = xmlDoc.CreateAttribute("Data_Login")
        xmlAtt.Value = Trim(txtLoginDB.Text & "")
        xmlDe.Attributes.Append(xmlAtt)

        xmlAtt = xmlDoc.CreateAttribute("Data_Password")
        xmlAtt.Value = Trim(txtPwdDB.Text & "")
        xmlDe.Attributes.Append(xmlAtt)

        xmlAtt = xmlDoc.CreateAttribute("Data_TimeOut")
        ' The timeout is saved as a number taken through Val, so a control value of 30 is stored
        ' as "30".
        xmlAtt.Value = Val(TxtTimeoutDB.Value & "")
        xmlDe.Attributes.Append(xmlAtt)

        xmlAtt = xmlDoc.CreateAttribute("UseSameDatasource")
        ' Stored as 1 or 0 so that Nacist can turn it back into a checkbox state with Val.
        xmlAtt.Value = IIf(chkSameDataSource.Checked, 1, 0)
        xmlDe.Attributes.Append(xmlAtt)

        ' Both branches write the same five Files_ attributes, so every saved file has a complete
        ' files set, and Nacist reads it back the same way in either case.
        Select Case chkSameDataSource.Checked
            Case False
                xmlAtt = xmlDoc.CreateAttribute("Files_Server")
                xmlAtt.Value = Trim(txtSvrFiles.Text & "")
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_Database")
                xmlAtt.Value = Trim(txtDatabaseFiles.Text)
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_Login")
                xmlAtt.Value = Trim(txtLoginFiles.Text & "")
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_Password")
                xmlAtt.Value = Trim(txtPwdFiles.Text & "")
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_TimeOut")
                xmlAtt.Value = Val(TxtTimeoutFiles.Value & "")
                xmlDe.Attributes.Append(xmlAtt)
            Case True
                ' When the box is checked, the files connection copies the data server, database,
                ' login, password and timeout.
                xmlAtt = xmlDoc.CreateAttribute("Files_Server")
                xmlAtt.Value = Trim(txtSvrDB.Text & "")
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_Database")
                xmlAtt.Value = Trim(txtDatabase.Text)
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_Login")
                xmlAtt.Value = Trim(txtLoginDB.Text & "")
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_Password")
                xmlAtt.Value = Trim(txtPwdDB.Text & "")
                xmlDe.Attributes.Append(xmlAtt)

                xmlAtt = xmlDoc.CreateAttribute("Files_TimeOut")
                xmlAtt.Value = Val(TxtTimeoutDB.Value & "")
                xmlDe.Attributes.Append(xmlAtt)
        End Select

        ' InnerXml includes the declaration, and that whole string is handed to EncryptXMLSetting
        ' together with the target path.
        stXMLString = xmlDoc.InnerXml
        InterfaceDefinition.CryptoGraphy.EncryptXMLSetting(stXMLString, file)

        Exit Sub
ErrorHandler:
        ' The script name and all the fields keep their values, but the close that triggered this
        ' save still goes ahead after the message.
        MsgBox("Skript se nepodařilo uložit: " & Err.Description, MsgBoxStyle.Critical)
    End Sub

End Class
