' Reads, writes and derives columns of single rows in the VRACENKY_Polozky table, each addressed
' by its ID. Every shared property runs one SQL command on Database.Connection and then releases
' it through Database.Close. The ID getters turn 0 or an empty column into -1 or _NA, so callers
' test for a link with "> 0". Delete relies on IDPrijemka and IDVydejka to refuse linked rows.
' RefreshState reads the assessment, the solution and the linked document IDs, then stores a
' derived States value in STAV_IDStav.
Namespace NETCore.ZpetneListy
    Public Class Polozka
        ''' <summary>
        ''' RefreshState stores these numeric values in STAV_IDStav. In the shown code it only ever
        ''' picks Zapsano, Posouzeno, Rozhodnuto or Vyreseno, never Vydejka or _NA.
        ''' </summary>
        Public Enum States
            _NA = -1
            Zapsano = 1
            Posouzeno = 5
            Rozhodnuto = 8
            Vydejka = 10
            Vyreseno = 50
        End Enum

        ''' <summary>
        ''' False covers two cases: the row is still linked, or the command threw. True means the
        ''' DELETE ran without error, because the affected-row count from ExecuteNonQuery is ignored
        ''' and an unknown ID also returns True.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            Try
                If Not IsDeletable(ID) Then Return False
                Dim cmd As New SqlClient.SqlCommand("DELETE VRACENKY_Polozky where ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()

                Database.Close(cmd)

                Return True
            Catch ex As Exception
                ' The Events interface gets the error as an event instead of a message box; either way
                ' the caller only sees False.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            End Try
        End Function
        Public Shared Function IsDeletable(ByVal ID As Integer) As Boolean
            ' The VB Or does not short-circuit, so both lookups always run. Because each getter
            ' maps NULL, 0 and a missing row to -1, a row is deletable only when neither link
            ' holds a positive ID.
            If Polozka.IDPrijemka(ID) > 0 Or Polozka.IDVydejka(ID) > 0 Then Return False
            Return True
        End Function

        Public Shared Property IDVydejka(ByVal ID As Integer) As Integer
            Get

                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Vydejka FROM VRACENKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection())
                ' Appending "" turns a Nothing or DBNull scalar into text, and Val of empty text
                ' is 0. For example, NULL becomes "", then 0, then -1, while "12" becomes 12.
                Dim var As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                If var = 0 Then Return -1
                Return var
            End Get
            Set(ByVal value As Integer)
                ' The value is written as given. Setting -1 stores -1, which the getter also
                ' reports as -1, and IsDeletable still treats that as unlinked.
                Dim cmd As New SqlClient.SqlCommand("UPDATE VRACENKY_Polozky SET ID_Vydejka=" & value & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property IDPrijemka(ByVal ID As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Prijemka FROM VRACENKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection())
                Dim var As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                If var = 0 Then Return -1
                Return var
            End Get
            Set(ByVal value As Integer)
                Dim cmd As New SqlClient.SqlCommand("UPDATE VRACENKY_Polozky SET ID_Prijemka=" & value & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property IDDobropis(ByVal ID As Integer) As Integer
            Get

                Dim cmd As New SqlClient.SqlCommand("SELECT RS_Dobropis_ID FROM VRACENKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection())
                Dim var As Integer = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                If var = 0 Then Return -1
                Return var
            End Get
            Set(ByVal value As Integer)
                Dim cmd As New SqlClient.SqlCommand("UPDATE VRACENKY_Polozky SET RS_Dobropis_ID=" & value & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property

        Public Shared Property ComplicityPercent(ByVal ID As Integer) As Double
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT Kulance_Spoluucast FROM VRACENKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection())
                ' Unlike the ID getters, this one has no -1 fallback. The text goes through
                ' Database.cSysnum, and the setter formats the value with Database.cSQLnum, so
                ' both directions depend on that pair of conversions.
                Dim var = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                Return var
            End Get
            Set(ByVal value As Double)
                Dim cmd As New SqlClient.SqlCommand("UPDATE VRACENKY_Polozky SET Kulance_Spoluucast=" & Database.cSQLnum(value) & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property IDReseni(ByVal ID As Integer) As Enums.Solution
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Reseni FROM VRACENKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection())
                ' Val's numeric result is converted to the enum, so a NULL or missing row reads as
                ' 0 and is reported as Solution._NA.
                Dim var As Enums.Solution = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                If var = 0 Then Return Enums.Solution._NA
                Return var
            End Get
            Set(ByVal value As Enums.Solution)
                Dim cmd As New SqlClient.SqlCommand("UPDATE VRACENKY_Polozky SET ID_Reseni=" & value & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        Public Shared Property IDPosouzeni(ByVal ID As Integer) As Enums.Assessment
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Posouzeni FROM VRACENKY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection())
                Dim var As Enums.Assessment = Val(cmd.ExecuteScalar & "")
                Database.Close(cmd)
                ' An assessment of 0 or NULL counts as not assessed, and RefreshState relies on
                ' this to keep the state at Zapsano.
                If var = 0 Then Return Enums.Assessment._NA
                Return var
            End Get
            Set(ByVal value As Enums.Assessment)
                Dim cmd As New SqlClient.SqlCommand("UPDATE VRACENKY_Polozky SET ID_Posouzeni=" & value & " WHERE ID=" & ID, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property


        ''' <summary>
        ''' The state starts at Zapsano and rises to Posouzeno once an assessment exists. A
        ''' recognised solution then overrides that. For example, Purchase with IDPrijemka -1 and
        ''' IDDobropis 17 gives Vyreseno, while the same links under TakeBack give Rozhodnuto,
        ''' because TakeBack checks only IDPrijemka. An unrecognised or _NA solution leaves Zapsano
        ''' or Posouzeno. Errors in the preliminary getters happen outside the Try, so they reach
        ''' the caller instead of being reported here.
        ''' </summary>
        Public Shared Function RefreshState(ByVal IDPolozka As Integer) As Boolean
            Dim var As States = States.Zapsano

            If (Polozka.IDPosouzeni(IDPolozka) <> Enums.Assessment._NA) Then
                var = States.Posouzeno
            End If

            Select Case (IDReseni(IDPolozka))
                Case Enums.Solution.Purchase
                    var = States.Rozhodnuto
                    If IDPrijemka(IDPolozka) > 0 Then var = States.Vyreseno
                    If IDDobropis(IDPolozka) > 0 Then var = States.Vyreseno
                Case Enums.Solution.SendBackToCustomer
                    ' Rozhodnuto is overwritten straight away. SendBackToCustomer and
                    ' StornoDocument always end at Vyreseno, whatever the linked document IDs are.
                    var = States.Rozhodnuto
                    var = States.Vyreseno
                Case Enums.Solution.StornoDocument
                    var = States.Rozhodnuto
                    var = States.Vyreseno
                Case Enums.Solution.TakeBack
                    var = States.Rozhodnuto
                    If IDPrijemka(IDPolozka) > 0 Then var = States.Vyreseno
            End Select

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Database.Connection
            Try
                ' Concatenating the enum emits its number, so Vyreseno writes 50.
                cmd.CommandText = "UPDATE VRACENKY_Polozky SET STAV_IDStav=" & var & " WHERE ID=" & IDPolozka
                cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                ' Errors go to the Events interface as an event and otherwise to a message box. In
                ' both cases the caller sees only False.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Return False
            Finally
                ' Being in Finally, this closes the command after both the successful update and a
                ' failed one.
                Database.Close(cmd)
            End Try

        End Function


    End Class
End Namespace
