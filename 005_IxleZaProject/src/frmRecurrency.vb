Imports System.Data.SqlClient
Imports Core.NETCore

''' <summary>
''' Recurrence of a free task (addFreeItem "Opakování"): OK writes one PROJECT_Items_Recurrence row per
''' occurrence (RecurDate, not started, not finished) and sets PROJECT_Items.Recurrence = 1, which the
''' task lists filter on. Occurrences already started or finished are kept; the others are replaced.
''' "Zrušit opakování" removes the occurrences not yet started and clears the flag when none is left.
''' </summary>
Public Class frmRecurrency
    Dim iIDItem As Integer = -1

    Public Enum RecurrenceType
        Daily = 1
        Weekly = 2
        Monthly = 3
        Yearly = 4
    End Enum

    Public Sub New(ByVal IDItem As Integer, ByVal Start As Date)

        ' This call is required by the designer.
        InitializeComponent()

        iIDItem = IDItem
        cboTyp.Items.Clear()
        cboTyp.Items.Add(RecurrenceType.Daily, "Denně")
        cboTyp.Items.Add(RecurrenceType.Weekly, "Týdně")
        cboTyp.Items.Add(RecurrenceType.Monthly, "Měsíčně")
        cboTyp.Items.Add(RecurrenceType.Yearly, "Ročně")
        cboTyp.SelectedIndex = 1
        If Start = Nothing Then Start = Today
        dtStart.Value = Start.Date
        Dim Existing As Integer = RecurrenceCount(iIDItem)
        If Existing > 0 Then
            lblInfo.Text = "Úloha má již nastaveno " & Existing & " opakování."
        Else
            lblInfo.Text = "Úloha se zatím neopakuje."
        End If

    End Sub

    ''' <summary>
    ''' Date of occurrence Index (0 = Start).
    ''' </summary>
    Public Shared Function OccurrenceDate(ByVal Start As Date, ByVal Typ As RecurrenceType, ByVal Interval As Integer, ByVal Index As Integer) As Date
        Select Case Typ
            Case RecurrenceType.Daily
                Return Start.AddDays(Interval * Index)
            Case RecurrenceType.Weekly
                Return Start.AddDays(7 * Interval * Index)
            Case RecurrenceType.Monthly
                Return Start.AddMonths(Interval * Index)
            Case Else
                Return Start.AddYears(Interval * Index)
        End Select
    End Function

    Public Shared Function RecurrenceCount(ByVal IDItem As Integer) As Integer
        Dim Cmd As New SqlCommand("SELECT Count(ID) FROM PROJECT_Items_Recurrence WHERE IDProjectItem=@IDItem")
        Try
            Cmd.Parameters.AddWithValue("@IDItem", IDItem)
            Cmd.Connection = Database.Connection
            Return CInt(Val(Cmd.ExecuteScalar() & ""))
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            Return 0
        Finally
            Database.Close(Cmd)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the occurrences not yet started of the task by Count new ones from Start and flags the task
    ''' as recurring. A date that a kept (started or finished) occurrence has already is not added again.
    ''' Returns the number of rows written.
    ''' </summary>
    Public Shared Function CreateRecurrence(ByVal IDItem As Integer, ByVal Start As Date, ByVal Typ As RecurrenceType, ByVal Interval As Integer, ByVal Count As Integer) As Integer
        Dim Written As Integer = 0
        RemoveOpenOccurrences(IDItem)
        Dim Kept As New List(Of Date)
        Dim Cmd As New SqlCommand("SELECT RecurDate FROM PROJECT_Items_Recurrence WHERE IDProjectItem=@IDItem")
        Dim Rdr As SqlDataReader
        Try
            Cmd.Parameters.AddWithValue("@IDItem", IDItem)
            Cmd.Connection = Database.Connection
            Rdr = Cmd.ExecuteReader
            While Rdr.Read
                If Not IsDBNull(Rdr("RecurDate")) Then Kept.Add(CDate(Rdr("RecurDate")).Date)
            End While
        Finally
            Database.Close(Rdr, Cmd)
        End Try

        For i As Integer = 0 To Count - 1
            Dim d As Date = OccurrenceDate(Start.Date, Typ, Interval, i)
            If Kept.Contains(d) Then Continue For
            Dim ID As Integer = Database.NewID("PROJECT_Items_Recurrence")
            Dim Upd As New SqlCommand("UPDATE PROJECT_Items_Recurrence SET IDProjectItem=@IDItem, RecurDate=@RecurDate, TaskStarted=0, TaskFinished=0 WHERE ID=@ID")
            Try
                Upd.Parameters.AddWithValue("@IDItem", IDItem)
                Upd.Parameters.AddWithValue("@RecurDate", d)
                Upd.Parameters.AddWithValue("@ID", ID)
                Upd.Connection = Database.Connection
                Upd.ExecuteNonQuery()
                Written += 1
            Finally
                Database.Close(Upd)
            End Try
        Next
        SetRecurrenceFlag(IDItem)
        Return Written
    End Function

    ''' <summary>
    ''' Deletes the occurrences neither started nor finished.
    ''' </summary>
    Public Shared Sub RemoveOpenOccurrences(ByVal IDItem As Integer)
        Dim Cmd As New SqlCommand("DELETE PROJECT_Items_Recurrence WHERE IDProjectItem=@IDItem AND isnull(TaskStarted,0)=0 AND isnull(TaskFinished,0)=0")
        Try
            Cmd.Parameters.AddWithValue("@IDItem", IDItem)
            Cmd.Connection = Database.Connection
            Cmd.ExecuteNonQuery()
        Finally
            Database.Close(Cmd)
        End Try
    End Sub

    ''' <summary>
    ''' Recurrence = 1 while the task has an occurrence, else 0.
    ''' </summary>
    Public Shared Sub SetRecurrenceFlag(ByVal IDItem As Integer)
        Dim Flag As Integer = IIf(RecurrenceCount(IDItem) > 0, 1, 0)
        Dim Cmd As New SqlCommand("UPDATE PROJECT_Items SET Recurrence=@Flag WHERE ID=@IDItem")
        Try
            Cmd.Parameters.AddWithValue("@Flag", Flag)
            Cmd.Parameters.AddWithValue("@IDItem", IDItem)
            Cmd.Connection = Database.Connection
            Cmd.ExecuteNonQuery()
        Finally
            Database.Close(Cmd)
        End Try
    End Sub

    ''' <summary>
    ''' The count as the box shows it: once its Value has been read (the check below), Mono's NumericUpDown
    ''' keeps that Value when the user then types a new number.
    ''' </summary>
    Private Function Pocet() As Integer
        Return CInt(Val(nmPocet.Text))
    End Function

    Private Function ValidateForm() As Boolean
        If dtStart.Value Is Nothing Then
            MsgBox("Zadejte datum prvního opakování.", MsgBoxStyle.Information)
            Return False
        End If
        If Pocet() < 1 Then
            MsgBox("Zadejte počet opakování (alespoň 1).", MsgBoxStyle.Information)
            nmPocet.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If Not ValidateForm() Then Exit Sub
        Try
            CreateRecurrence(iIDItem, CDate(dtStart.Value), CType(cboTyp.SelectedItem.DataValue, RecurrenceType), CInt(nmInterval.Value), Pocet())
            DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnZrusitOpakovani_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnZrusitOpakovani.Click
        If MsgBox("Zrušit opakování úlohy? Opakování již zahájená nebo dokončená zůstanou.", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            RemoveOpenOccurrences(iIDItem)
            SetRecurrenceFlag(iIDItem)
            DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
