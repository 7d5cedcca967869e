Option Explicit On
Namespace Sklad
Public Class Prejimka


    ''' <summary>
    ''' Every query and update in this class runs on this connection.
    ''' </summary>
    Private ADO As ADODB.Connection
    Public Sub New(ByVal AdoCn As ADODB.Connection)
        Me.ADO = AdoCn
    End Sub

    ''' <summary>
    ''' Each read builds a new instance on the connection held by CurrentConnection.mdCurrent, and
    ''' no instance is cached.
    ''' </summary>
    Public Shared ReadOnly Property DefaultInstance As Prejimka
        Get
            Return New Prejimka(CurrentConnection.mdCurrent.ADO)
        End Get
    End Property

    Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As Prejimka
        Get
            Return New Prejimka(AdoCn)
        End Get
    End Property

    ''' <summary>
    ''' Do apliace TERMINÁLCE.
    ''' </summary>
    ''' <remarks></remarks>
    Default Property PrejimkaByTerminalCE(ByVal IDDoklad As Integer) As Boolean
        Get
            Dim rs As New ADODB.Recordset
            ' COUNT without GROUP BY returns one row, so Pocet is 0 when the document has no rows.
            ' Cursor type 2 is dynamic and lock type 1 is read-only.
            rs.Open("SELECT COUNT(ID) as Pocet FROM Doklady_Prejimka_TerminalCE WHERE ID_Doklad=" & IDDoklad, ADO, 2, 1)
            If rs.EOF = False Then
                ' The flag is True only when exactly one row exists. Two or more rows for the same
                ' document read as False.
                If Val(rs("Pocet").Value & "") = 1 Then
                    PrejimkaByTerminalCE = True
                Else
                    PrejimkaByTerminalCE = False
                End If
            Else
                PrejimkaByTerminalCE = False
            End If
            rs.Close()
            rs = Nothing
        End Get
        Set(ByVal value As Boolean)
            ' A Boolean is either False or True, so one branch always runs.
            If value = False Then
                Dim rs As New ADODB.Recordset
                ' Setting False deletes every row for the document.
                rs.Open("DELETE DOKLADY_Prejimka_TerminalCE WHERE ID_Doklad=" & IDDoklad, ADO, 2, 1)
                rs = Nothing
            ElseIf value = True Then
                Dim rs As New ADODB.Recordset
                ' Lock type 3 is optimistic, which allows the edit. ID_Doklad is written only if a
                ' row with the ID returned by NewID is found.
                rs.Open("SELECT * from Doklady_Prejimka_TerminalCE WHERE ID=" & Core.NETCore.Database.NewID("Doklady_Prejimka_TerminalCE"), ADO, 2, 3)
                If rs.EOF = False Then
                    ' Setting True again adds another row for the same document, which makes the
                    ' getter read False.
                    rs("ID_Doklad").Value = IDDoklad
                    rs.Update()
                End If
                rs.Update()
                rs.Close()
                rs = Nothing
            End If
        End Set
    End Property
End Class
End Namespace
