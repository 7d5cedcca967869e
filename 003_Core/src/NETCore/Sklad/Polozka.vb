' Reads and writes single columns of one DOKLADY_Polozky row, keyed by the row ID. Each accessor
' builds a command on the shared Database.Connection and passes it, along with any reader, to
' Database.Close when done. The link getters map a missing row, a NULL or a stored 0 to -1. The
' price getter returns magnitudes only. UpdateCastka_Vydej reads the row's VAT rate and quantity
' first and then rewrites the row's price, discount and VAT columns from them.
Imports Core.NETCore.EventsPrivate.Enums
Imports Core.NETCore.EventsPrivate.UI

Namespace NETCore.Sklad
    Public Class Polozka

        ''' <summary>
        ''' Returns absolute values, so a row whose prices were written negative by
        ''' UpdateCastka_Vydej still reports positive amounts; for example, a stored Cena_MJ of -120
        ''' comes back as 120. Appending "" turns a DBNull column into a string before it is
        ''' converted.
        ''' </summary>
        Public Shared ReadOnly Property Castka(ByVal IDPolozka As Integer) As CastkyPolozky
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT Cena_MJ_Nakupni,Cena_MJ,Cena_MJ_PoSleve FROM DOKLADY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' If no row matches, the caller gets a fresh CastkyPolozky with all three prices
                ' at 0 rather than Nothing.
                Dim Castky As CastkyPolozky
                If dr.Read Then
                    Castky = New CastkyPolozky
                    Castky.Castka_NakupMJ = Math.Abs(Database.cSysnum(dr.Item("Cena_MJ_Nakupni") & ""))
                    Castky.Castka_ProdejMJ = Math.Abs(Database.cSysnum(dr.Item("Cena_MJ") & ""))
                    Castky.Castka_ProdejMJ_PoSleve = Math.Abs(Database.cSysnum(dr.Item("Cena_MJ_PoSleve") & ""))
                Else
                    Castky = New CastkyPolozky
                End If
                Database.Close(dr, cmd)
                Return Castky
            End Get
        End Property
        ''' <summary>
        ''' Holds the three unit prices read by Castka: purchase, sale and sale after discount. Each
        ''' one defaults to 0.
        ''' </summary>
        Public Class CastkyPolozky
            Public Castka_NakupMJ As Double = 0
            Public Castka_ProdejMJ As Double = 0
            Public Castka_ProdejMJ_PoSleve As Double = 0
        End Class

        Public Shared Property IDSkladovyDoklad(ByVal IDPolozka As Integer) As Integer

            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Prijemka FROM DOKLADY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
                ' ExecuteScalar gives Nothing when no row matches and DBNull for a NULL column.
                ' Appending "" turns both into an empty string, which Val reads as 0, and the next
                ' line then maps that 0 to -1.
                Dim ID As Integer = Val(cmd.ExecuteScalar & "")
                If ID = 0 Then ID = -1
                Database.Close(cmd)
                Return ID
            End Get

            Set(ByVal value As Integer)
                ' The trigger exception is registered before the UPDATE so that it is in place
                ' when the row changes. It is cleared again only if the UPDATE throws, and that
                ' exception is then passed on to the caller.
                Produkty.Slucovani.AddTriggerException(IDPolozka, Produkty.Slucovani.TriggerExceptions.DOKLADY_Polozky)
                Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Polozky SET ID_Prijemka=" & value & " WHERE ID=" & IDPolozka, Database.Connection)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Produkty.Slucovani.ClearTriggerException(Produkty.Slucovani.TriggerExceptions.DOKLADY_Polozky)
                    Throw
                Finally
                    Database.Close(cmd)
                End Try
            End Set
        End Property

        ''' <summary>
        ''' The getter follows the same -1 rule as IDSkladovyDoklad. The setter writes the value as
        ''' given with no trigger exception, so setting -1 stores -1 rather than NULL.
        ''' </summary>
        Public Shared Property IDSkladKarta(ByVal IDPolozka As Integer) As Integer

            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_SkladKarta FROM DOKLADY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
                Dim ID As Integer = Val(cmd.ExecuteScalar & "")
                If ID = 0 Then ID = -1
                Database.Close(cmd)
                Return ID
            End Get

            Set(ByVal value As Integer)
                Dim cmd As New SqlClient.SqlCommand("UPDATE DOKLADY_Polozky SET ID_SkladKarta=" & value & " WHERE ID=" & IDPolozka, Database.Connection)
                cmd.ExecuteNonQuery()
                Database.Close(cmd)
            End Set
        End Property
        ''' <summary>
        ''' Read-only; a missing row, a NULL or a 0 in ID_Doklad all come back as -1.
        ''' </summary>
        Public Shared ReadOnly Property IDDoklad(ByVal IDPolozka As Integer) As Integer
            Get
                Dim cmd As New SqlClient.SqlCommand("SELECT ID_Doklad FROM DOKLADY_Polozky with (nolock) WHERE ID=" & IDPolozka, Database.Connection)
                Dim ID As Integer = Val(cmd.ExecuteScalar & "")
                If ID = 0 Then ID = -1
                Database.Close(cmd)
                Return ID
            End Get
        End Property
        ''' <summary>
        ''' CenaMJ_Pult is the undiscounted unit price and goes into Cena_MJ_Pult and Cena_MJ.
        ''' CenaMJ is the discounted price and goes into the PoSleve, Cizi and VAT columns.
        ''' SlevaProcenta is stored as passed. Errors are reported to the user and never reach the
        ''' caller.
        ''' </summary>
        Public Shared Sub UpdateCastka_Vydej(ByVal ID As Integer, ByVal CenaMJ As Double, ByVal CenaMJ_Pult As Double, ByVal SlevaProcenta As Double)
            Try
                Dim SazbaDPH As Double = 0
                Dim SazbaMnozstvi As Double = 0
                ' Sign factor set to -1 when the stored issue quantity is negative. It multiplies
                ' every value written below except Sleva_Procenta.
                Dim Zaporne As Integer = 1

                ' Kept False here, so each IIf below takes the branch that computes VAT from
                ' CenaMJ.
                Dim obe_ceny_s_DPH As Boolean = False

                Dim cmd As New SqlClient.SqlCommand("SELECT DPHSazba  , Mnozstvi_Vydej FROM DOKLADY_Polozky with (nolock) WHERE ID=" & ID, Database.Connection)
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' With no matching row, the rate and quantity stay 0, and the later UPDATE matches
                ' nothing.
                If dr.Read Then
                    SazbaDPH = Database.cSysnum(dr.Item("DPHSazba") & "")
                    SazbaMnozstvi = Database.cSysnum(dr.Item("Mnozstvi_Vydej") & "")
                    If SazbaMnozstvi < 0 Then Zaporne = -1
                End If
                Database.Close(dr, cmd)

                ' Example with quantity 2, Pult price 100 and CenaMJ 90: Cena_MJ is 100,
                ' Cena_Celkem 200, Cena_MJ_PoSleve 90, Cena_Celkem_PoSleve 180 and Sleva_Castka
                ' (200 - 180) = 20. The total VAT is the per-unit VAT amount times the quantity,
                ' not VAT computed on the total.
                cmd = New SqlClient.SqlCommand("UPDATE     DOKLADY_Polozky SET " & _
                                                "                  Cena_MJ_Pult=" & Database.cSQLnum(CenaMJ_Pult * Zaporne) & _
                                                ",            Cena_MJ=" & Database.cSQLnum(CenaMJ_Pult * Zaporne) & _
                                                ",            Cena_Celkem=" & Database.cSQLnum(CenaMJ_Pult * SazbaMnozstvi * Zaporne) & _
                                                ",            Cena_MJ_PoSleve=" & Database.cSQLnum(CenaMJ * Zaporne) & _
                                                ",            Cena_Celkem_PoSleve=" & Database.cSQLnum(CenaMJ * SazbaMnozstvi * Zaporne) & _
                                                ",            Cena_MJ_Cizi=" & Database.cSQLnum(CenaMJ * Zaporne) & _
                                                ",            Cena_Celkem_Cizi=" & Database.cSQLnum(CenaMJ * SazbaMnozstvi * Zaporne) & _
                                                ",            Sleva_Procenta=" & Database.cSQLnum(SlevaProcenta) & _
                                                ",            Sleva_Castka=" & Database.cSQLnum((CenaMJ_Pult * SazbaMnozstvi - CenaMJ * SazbaMnozstvi) * Zaporne) & _
                                                ",            Cena_MJ_DPH=" & Database.cSQLnum(IIf(obe_ceny_s_DPH = False, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, SazbaDPH, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka, 0) * Zaporne) & _
                                                ",            Cena_Celkem_DPH=" & Database.cSQLnum(IIf(obe_ceny_s_DPH = False, CoreOld.NUMERIC_DPH_Vypocet(CenaMJ, SazbaDPH, CoreOld.enums_MetodaVypoctuDPH.df_DPH_StandartniMetoda).DPHCastka * SazbaMnozstvi, 0) * Zaporne) & _
                                                             "             WHERE       ID=" & ID, Database.Connection)

                cmd.ExecuteNonQuery()
                Database.Close(cmd)

            Catch ex As Exception
                ' Under the Events interface the error becomes an event; otherwise it is shown in
                ' a message box.
                If Core.CurrentConnection.mdCurrent.User.InterfaceType = Core.Login.Enums.InterfaceTypes.Events Then
                    Call UIPrivate.AddEvent(PrivateEvent._textinfo, "Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try
        End Sub
    End Class
End Namespace
