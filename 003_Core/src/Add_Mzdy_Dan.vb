''' <summary>
''' Edits one row of GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane, chosen by the ID given to the
''' constructor. The constructor stores the row ID, the parent settings ID and the add-new flag,
''' then loads the row's four amounts into text boxes. Closing with OK writes the edited values back
''' together with the settings ID. Closing any other way deletes the row when the dialog was opened
''' in add-new mode, so a row created before opening is removed on cancel.
''' </summary>
Public Class Add_Mzdy_Dan
   Inherits System.Windows.Forms.Form

   Private iID As Integer = -1
   Private iIDNastaveni As Integer = -1
   Private AddNewMode As Boolean = False

#Region " Windows Form Designer generated code "

   Public Sub New(ByVal ID As Integer, ByVal IDNastaveni As Integer, ByVal AddNewMode As Boolean)
      MyBase.New()

      InitializeComponent()
      iID = ID
      iIDNastaveni = IDNastaveni
      ' The fields must be set before Nacist runs, because its query uses iID.
      Me.AddNewMode = AddNewMode
      Nacist()
   End Sub

#End Region

 
#Region " Metody"

   Public Sub Nacist()
      Dim pRecordset As New ADODB.Recordset
      pRecordset.Open("SELECT * from GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO  _
      , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
     
      ' When no row has this ID, the boxes keep their designer values.
      If pRecordset.EOF = False Then
         ' Appending "" turns a database Null into an empty string before cSysnum converts it; the
         ' amounts are shown with two decimals and the percentage with "#0.00".
         nm_MzdaOd.Text = Format(NETCore.Database.cSysnum(pRecordset.Fields("MZDA_Od").Value & ""), "# ### ##0.00")
         nm_MzdaDo.Text = Format(NETCore.Database.cSysnum(pRecordset.Fields("MZDA_Do").Value & ""), "# ### ##0.00")
         nm_Zaloha.Text = Format(NETCore.Database.cSysnum(pRecordset.Fields("Zaloha").Value & ""), "# ### ##0.00")
         nm_Zaloha_Procenta.Text = Format(NETCore.Database.cSysnum(pRecordset.Fields("Zaloha_Procenta").Value & ""), "#0.00")
      End If
      pRecordset.Close()
      pRecordset = Nothing

      SetTlacitka()

   End Sub


   Private Sub Ulozit()
      Dim pRecordset As New ADODB.Recordset
      pRecordset.Open("SELECT * from GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO  _
      , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

      ' If the row no longer exists, nothing is saved and no error is raised.
      If pRecordset.EOF = False Then
         pRecordset.Fields("MZDA_Od").Value = NETCore.Database.cSysnum(nm_MzdaOd.Text)
         pRecordset.Fields("MZDA_Do").Value = NETCore.Database.cSysnum(nm_MzdaDo.Text)
         pRecordset.Fields("Zaloha").Value = NETCore.Database.cSysnum(nm_Zaloha.Text)
         pRecordset.Fields("Zaloha_Procenta").Value = NETCore.Database.cSysnum(nm_Zaloha_Procenta.Text)
         ' ID_Nastaveni is written on every save, tying the row to the settings passed in.
         pRecordset.Fields("ID_Nastaveni").Value = iIDNastaveni
         pRecordset.Update()
      End If
      pRecordset.Close()
      pRecordset = Nothing
   End Sub

   Private Function ValidateForm() As Boolean
      Return True
   End Function

   Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
   End Sub

   Private Sub BtnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStorno.Click
      Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.Close()
   End Sub

   Private Sub FrmPrideleni_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
      ' Only BtnOK sets OK; every other result, including closing the window, takes the Case Else
      ' branch.
      Select Case DialogResult
         Case Windows.Forms.DialogResult.OK
            If ValidateForm() Then
               Ulozit()
            Else
               DialogResult = Windows.Forms.DialogResult.None
               ' Cancelling the close keeps the dialog open, but ValidateForm always returns True,
               ' so this branch is never reached.
               e.Cancel = True
            End If
         Case Else
            ' pokud vybral storno a zaroven pridaval, pak smazu novy zaznam
            If AddNewMode Then DeleteOnCancelNew()
      End Select
   End Sub

   Private Sub DeleteOnCancelNew()

      Dim pRecordset As New ADODB.Recordset
      pRecordset.Open("DELETE FROM GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane WHERE ID=" & iID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
      pRecordset = Nothing

   End Sub

   Private Sub ChkVraceno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
      SetTlacitka()
   End Sub

   ''' <summary>
   ''' Has no body, so the calls from Nacist and ChkVraceno_CheckedChanged change nothing.
   ''' </summary>
   Private Sub SetTlacitka()
   End Sub

   Private Sub Prepocet()
   End Sub

#End Region

End Class
