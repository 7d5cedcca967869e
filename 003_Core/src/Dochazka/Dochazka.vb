' Used by its caller DateTime.mdDateTime (attendance time rounding): the settings of a
' terminal action (DOCHAZKA_Terminal_Akce: rounding type and interval, as AddAkce stores them)
' and of a work shift (DOCHAZKA_CIS_PracovniSmeny: start and end, as Add_PracovniSmena stores them).
Imports System.Data.SqlClient

Namespace Dochazka
    ''' <summary>
    ''' Reads one settings row by ID and copies it into a small settings object. Both readers use a
    ''' parameterized SqlCommand on the shared ADO.NET connection and close the reader and command
    ''' in Finally.
    ''' </summary>
    Public Class Dochazka

        ''' <summary>
        ''' Filled on the first read of DefaultInstance and then kept; nothing here clears it.
        ''' </summary>
        Private Shared iDefaultInstance As Dochazka

        Public Shared ReadOnly Property DefaultInstance As Dochazka
            Get
                If iDefaultInstance Is Nothing Then iDefaultInstance = New Dochazka
                Return iDefaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Its property defaults are exactly what GetTerminalAkceSettings returns when no row has
        ''' the ID, so ID stays -1 for an unknown action.
        ''' </summary>
        Public Class TerminalAkceSettings
            Public Property ID As Integer = -1
            Public Property Nazev As String = ""
            Public Property TypAkce As Integer = 0
            Public Property TypZaokrouhleni As Enums.DochazkaZaokrouhleniByPracovniSmena = Enums.DochazkaZaokrouhleniByPracovniSmena.Nezaokrouhlovat
            Public Property ZaokrouhleniInterval As Integer = 0
        End Class

        ''' <summary>
        ''' Start and end are kept as separate hour and minute numbers, so a shift from 6:30 to
        ''' 14:45 is PocatekH 6, PocatekM 30, KonecH 14 and KonecM 45.
        ''' </summary>
        Public Class SmenaSettings
            Public Property ID As Integer = -1
            Public Property Nazev As String = ""
            Public Property PocatekH As Integer = 0
            Public Property PocatekM As Integer = 0
            Public Property KonecH As Integer = 0
            Public Property KonecM As Integer = 0
        End Class

        ''' <summary>
        ''' An unknown action gives the defaults: no rounding.
        ''' </summary>
        Public Function GetTerminalAkceSettings(ByVal IDAkce As Integer) As TerminalAkceSettings
            Dim Result As New TerminalAkceSettings
            Dim cmd As New SqlCommand("SELECT ID, Nazev, TypAkce, ID_TypZaokrouhleni, Zaokrouhleni_M FROM DOCHAZKA_Terminal_Akce WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDAkce)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                If rd.Read Then
                    ' Appending "" and passing the result through Val turns a null column into 0
                    ' instead of throwing, and CInt then rounds the Double that Val returns.
                    Result.ID = CInt(Val(rd("ID") & ""))
                    Result.Nazev = Trim(rd("Nazev") & "")
                    Result.TypAkce = CInt(Val(rd("TypAkce") & ""))
                    Dim Typ As Integer = CInt(Val(rd("ID_TypZaokrouhleni") & ""))
                    ' Only a positive number replaces the default, so 0, a negative number or a
                    ' null column all leave Nezaokrouhlovat. A positive number is cast as it
                    ' stands.
                    If Typ > 0 Then Result.TypZaokrouhleni = CType(Typ, Enums.DochazkaZaokrouhleniByPracovniSmena)
                    Result.ZaokrouhleniInterval = CInt(Val(rd("Zaokrouhleni_M") & ""))
                End If
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            ' A fresh object is built on every call, so callers may change it freely.
            Return Result
        End Function

        ''' <summary>
        ''' An unknown shift gives 0:00 for both start and end.
        ''' </summary>
        Public Function GetSmenaSettings(ByVal IDSmena As Integer) As SmenaSettings
            Dim Result As New SmenaSettings
            Dim cmd As New SqlCommand("SELECT ID, Nazev, PocatekH, PocatekM, KonecH, KonecM FROM DOCHAZKA_CIS_PracovniSmeny WHERE ID=@ID", Global.Core.NETCore.Database.Connection)
            cmd.Parameters.AddWithValue("@ID", IDSmena)
            Dim rd As SqlDataReader = Nothing
            Try
                rd = cmd.ExecuteReader
                If rd.Read Then
                    Result.ID = CInt(Val(rd("ID") & ""))
                    Result.Nazev = Trim(rd("Nazev") & "")
                    Result.PocatekH = CInt(Val(rd("PocatekH") & ""))
                    Result.PocatekM = CInt(Val(rd("PocatekM") & ""))
                    Result.KonecH = CInt(Val(rd("KonecH") & ""))
                    Result.KonecM = CInt(Val(rd("KonecM") & ""))
                End If
            Finally
                Global.Core.NETCore.Database.Close(rd, cmd)
            End Try
            Return Result
        End Function

    End Class
End Namespace
