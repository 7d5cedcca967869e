' Edits one row of DOKLADY_CIS_FormyUhrady, chosen by the ID passed to the constructor: a name and
' two 0/1 flags shown as check boxes. The constructor loads the row into the controls at once.
' Values are written back only when the form closes with OK and the name passes validation; an
' invalid OK cancels the close. Any other close in add-new mode deletes the row with that ID.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Core.CurrentConnection

Namespace Setting.EditForms
Public Class Add_FormaUhrady
    ''' <summary>
    ''' Row key used by every query; set once in the constructor.
    ''' </summary>
    Dim iID As Integer = -1
    Dim AddNewMode As Boolean = False
    Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        iID = ID
        Me.AddNewMode = AddNewMode
        Nacist()
    End Sub

    ''' <summary>
    ''' Null fields become "" through the &amp; "" concatenation, so Val returns 0 and the box stays
    ''' unchecked; only a stored 1 checks it. If no row matches, the controls keep their designer
    ''' values.
    ''' </summary>
    Public Sub Nacist()
        Dim rstList As ADODB.Recordset = New ADODB.Recordset
        rstList.Open("SELECT * from DOKLADY_CIS_FormyUhrady WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rstList.EOF Then
            TxtNazev.Text = Trim$(rstList.Fields("FormaUhrady").Value & "")
            If Val(rstList.Fields("Support_Hotove").Value & "") = 1 Then
                ChkHotove.Checked = True
            Else
                ChkHotove.Checked = False
            End If
            If Val(rstList.Fields("Support_Prevodem").Value & "") = 1 Then
                ChkPrevodem.Checked = True
            Else
                ChkPrevodem.Checked = False
            End If

        End If
        rstList.Close()
        rstList = Nothing
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 for each check box; if the row no longer exists, nothing is saved and no error
    ''' is shown.
    ''' </summary>
    Private Sub Ulozit()
        Dim rstList As ADODB.Recordset = New ADODB.Recordset
        rstList.Open("SELECT * from DOKLADY_CIS_FormyUhrady WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rstList.EOF Then
            rstList.Fields("FormaUhrady").Value = TxtNazev.Text
            If ChkHotove.Checked = True Then
                rstList.Fields("Support_Hotove").Value = 1
            Else
                rstList.Fields("Support_Hotove").Value = 0
            End If
            If ChkPrevodem.Checked = True Then
                rstList.Fields("Support_Prevodem").Value = 1
            Else
                rstList.Fields("Support_Prevodem").Value = 0
            End If
            rstList.Update()
        End If
        rstList.Close()
        rstList = Nothing
    End Sub

#Region "Form Validation"
    ''' <summary>
    ''' A name of only spaces counts as empty, e.g. "   " trims to "" and fails.
    ''' </summary>
    Private Function ValidateForm() As Boolean

        If Trim$(TxtNazev.Text & "") = "" Then
            TxtNazev.Focus()
            MsgBox(Translator.LocalizedStringByKey("<LS:1248#>"))
            Return False
        End If


        Return True

    End Function
#End Region

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.DialogResult = DialogResult.OK
        ' A modal form closes itself once DialogResult is set, so Close is needed only when it is
        ' shown modeless.
        If Not Me.Modal Then Me.Close()

    End Sub

    Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every close path ends here, so the save or delete decision is made here rather than in the
    ''' button handlers.
    ''' </summary>
    Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case Me.DialogResult
            Case Windows.Forms.DialogResult.OK
                If ValidateForm() Then
                    Ulozit()
                Else
                    ' Resetting to None keeps a modal dialog open after the cancelled close.
                    DialogResult = DialogResult.None
                    e.Cancel = True
                End If
            Case Else
                If AddNewMode Then
                    ' Leaving add-new mode without OK removes the row so the discarded new entry
                    ' does not remain.
                    DeleteOnCancelNew()
                End If
        End Select
    End Sub
    Private Sub DeleteOnCancelNew()
        Dim rst As ADODB.Recordset = New ADODB.Recordset
        ' Opening a recordset with a DELETE statement executes it and returns no rows.
        rst.Open("DELETE FROM DOKLADY_CIS_FormyUhrady WHERE ID=" & iID, mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rst = Nothing
    End Sub
End Class
End Namespace
