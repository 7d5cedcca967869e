' Edits one row of TecDoc_Brands in a dialog. The constructor takes the row ID from the caller or,
' in add-new mode, from NETCore.Database.NewID, then loads that row into the two text boxes. OK
' validates the name and TecDoc ID against existing brands and writes them back with an UPDATE
' keyed on that ID. In add-new mode, closing any way other than OK deletes the row with that ID.
Imports System.Data.SqlClient

Public Class AddTecDocBrand
  Private iID As Integer = -1
  Private iTecDocID As Integer = -1
  Private iAddNewMode As Boolean = False
  Private iOrigTecDocID As Integer = 0
  Private sOrigName As String = ""

  ''' <summary>
  ''' Holds -1 until OK saves, then holds the numeric TecDoc ID that was written.
  ''' </summary>
  Public ReadOnly Property TecDocID() As Integer
    Get
      Return iTecDocID
    End Get
  End Property

  Public Sub New(ByVal ID As Integer, ByVal AddNewMode As Boolean)
    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    iAddNewMode = AddNewMode
    If Not iAddNewMode Then iID = ID
    If iAddNewMode Then iID = NETCore.Database.NewID("TecDoc_Brands")
    Nacist()
  End Sub

  Private Sub Nacist()
    Dim cmd As New SqlCommand("SELECT * FROM TecDoc_Brands WHERE ID=" & iID, NETCore.Database.Connection)
    Dim dr As SqlDataReader = cmd.ExecuteReader()

    If dr.Read() Then
      txtTecDocID.Text = Trim(dr("TecDoc_ID") & "")
      txtTecDocName.Text = Trim(dr("Name") & "")
      ' The loaded values are kept so that validation can skip the duplicate checks for unchanged
      ' fields; if no row is read, they stay 0 and empty.
      iOrigTecDocID = Val(txtTecDocID.Text & "")
      sOrigName = txtTecDocName.Text
    End If
    NETCore.Database.Close(dr, cmd)
  End Sub

  Private Function ValidateForm() As Boolean
    ' znacka
    If Trim(txtTecDocName.Text & "").Length = 0 Then
      MsgBox(Translator.LocalizedStringByKey("<LS:2942#>"))
      ValidateForm = False
      Exit Function
    End If

    ' Val turns non-numeric text into 0, e.g. "abc" gives 0, which skips the ID check entirely;
    ' with an original of 120, typing 120 again also skips it.
    Dim iTecDocID As Integer = Val(txtTecDocID.Text & "")
    If Val(txtTecDocID.Text & "") > 0 AndAlso iTecDocID <> iOrigTecDocID AndAlso NETCore.TecDoc.UI.TestBrandExist(iTecDocID) Then
      MsgBox(Translator.LocalizedStringByKey("<LS:2943#>"))
      ValidateForm = False
      Exit Function
    End If

    ' The name is tested for uniqueness only when the trimmed name differs from the loaded one.
    If Trim(txtTecDocName.Text & "") <> sOrigName AndAlso NETCore.TecDoc.UI.TestBrandExist(Trim(txtTecDocName.Text & "")) Then
      MsgBox(Translator.LocalizedStringByKey("<LS:2944#>"))
      ValidateForm = False
      Exit Function
    End If

    ValidateForm = True
  End Function

  Private Sub Ulozit()
    iTecDocID = Val(txtTecDocID.Text & "")
    Dim cmd As New SqlCommand("UPDATE TecDoc_Brands SET TecDoc_ID=" & iTecDocID & ", Name=@Name WHERE ID=" & iID, NETCore.Database.Connection)
    cmd.Parameters.AddWithValue("@Name", Trim(txtTecDocName.Text & ""))
    cmd.ExecuteNonQuery()
    NETCore.Database.Close(cmd)
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    If ValidateForm() Then
      Ulozit()
      ' DialogResult is set before Close so that the FormClosed handler sees OK and keeps a new
      ' row.
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Close()
    End If
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    If iAddNewMode Then
      Dim cmd As New SqlCommand("DELETE TecDoc_Brands WHERE ID=" & iID, NETCore.Database.Connection)
      cmd.ExecuteNonQuery()
      NETCore.Database.Close(cmd)
    End If
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Close()
  End Sub

  Private Sub AddTecDocBrand_FormClosed(ByVal sender As Object, ByVal e As Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Covers any close without OK, such as the window's close box; after Cancel this also runs and
    ' issues a second delete for the same ID.
    If iAddNewMode AndAlso Me.DialogResult <> Windows.Forms.DialogResult.OK Then
      Dim cmd As New SqlCommand("DELETE TecDoc_Brands WHERE ID=" & iID, NETCore.Database.Connection)
      cmd.ExecuteNonQuery()
      NETCore.Database.Close(cmd)
    End If
  End Sub
End Class
