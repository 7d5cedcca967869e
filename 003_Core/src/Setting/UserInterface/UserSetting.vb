' Stores per-user interface settings in the UZIVATELE row whose ID is
' CurrentConnection.mdCurrent.User.ID, and reads them back. The dock panel layout goes through an
' ADODB recordset as a byte array, while the notes flag and the replacement price view settings go
' through SqlCommand on NETCore.Database.Connection. Each getter returns a fallback when the row
' or value is missing, and no setter changes anything when the user row does not exist.
' ZobrazeniCenNahrad packs eight flags into one semicolon-separated text column, so its getter and
' setter must keep the same order of fields.
Imports Core.NETCore
Namespace Setting.UserInterface
Public Class UserSetting
    Public Shared Property InterfaceDockPanels() As Global.System.IO.MemoryStream
        Get
            Dim ado As New ADODB.Recordset

            ado.Open("SELECT * FROM UZIVATELE WHERE ID=" & CurrentConnection.mdCurrent.User.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)

            ' A missing row and a null column both give Nothing, which tells the caller that no
            ' layout is stored.
            If ado.EOF = False AndAlso Not IsDBNull(ado.Fields("STInterfacePanels").Value) Then
                Dim b As Byte() = ado.Fields("STInterfacePanels").Value

                ' The stream wraps the stored bytes and starts at position 0, ready to be read.
                Dim mem As New Global.System.IO.MemoryStream(b)

                InterfaceDockPanels = mem
            Else
                InterfaceDockPanels = Nothing
            End If

            ado.Close()
            ado = Nothing


        End Get
        Set(ByVal mem As Global.System.IO.MemoryStream)
            ' Any failure, including a Nothing stream whose ToArray call throws, is passed to
            ' RaiseErr instead of reaching the caller.
            Try

                Dim ado As New ADODB.Recordset
                ado.Open("SELECT * FROM UZIVATELE WHERE ID=" & CurrentConnection.mdCurrent.User.ID, CurrentConnection.mdCurrent.ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If ado.EOF = False Then

                    ' ToArray takes the whole content of the stream, whatever its current
                    ' position.
                    ado.Fields("STInterfacePanels").Value = mem.ToArray

                    ado.Update()
                End If
                ado.Close()
                ado = Nothing

            Catch ex As Exception
                Core.NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
            End Try
        End Set
    End Property
    Public Shared Property ViewPoznamky() As Boolean
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT LTViewPoznamky FROM UZIVATELE where ID=" & CurrentConnection.mdCurrent.User.ID, NETCore.Database.Connection)
            Dim dtr As SqlClient.SqlDataReader
            dtr = cmd.ExecuteReader

            If dtr.Read Then
                ' Only a stored 1 reads as True. A 0, null, any other number and a missing user
                ' row all read as False.
                If Val(dtr("LTViewPoznamky") & "") = 1 Then
                    ViewPoznamky = True
                Else
                    ViewPoznamky = False
                End If
            Else
                ViewPoznamky = False
            End If

            Database.Close(dtr, cmd)
        End Get
        Set(ByVal NewValue As Boolean)
            Dim cmd As SqlClient.SqlCommand

            Dim Stav As Integer = 0
            ' The flag is stored as the integer 1 or 0, matching the value the getter tests for.
            If NewValue = True Then Stav = 1 Else Stav = 0
            Dim ado As New ADODB.Recordset

            cmd = New SqlClient.SqlCommand("UPDATE UZIVATELE SET LTViewPoznamky=" & Stav & " where ID=" & CurrentConnection.mdCurrent.User.ID, NETCore.Database.Connection)

            cmd.ExecuteNonQuery()

            Database.Close(cmd)
        End Set
    End Property

    ''' <summary>
    ''' Valid is True only when the stored text held exactly eight parts. The other members follow
    ''' the order of the stored values.
    ''' </summary>
    Public Structure NastaveniZobrazeniCenNahrad
        Dim Valid As Boolean
        Dim ViewSelPrices As Boolean
        Dim ViewBuyPrices As Boolean
        Dim ViewPrices_Priplatky As Boolean
        Dim ViewPrices_Sleva As Boolean
        Dim ViewPrices_BezDPH As Boolean
        Dim ViewPrices_VcetneDPH As Boolean
        Dim ViewPrices_BezDPH_PoSleve As Boolean
        Dim ViewPrices_VcetneDPH_PoSleve As Boolean
    End Structure

    Public Shared Property ZobrazeniCenNahrad() As NastaveniZobrazeniCenNahrad
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT Interface_ReplacingViewSetting  FROM UZIVATELE where ID=" & CurrentConnection.mdCurrent.User.ID, NETCore.Database.Connection)
            Dim dtr As SqlClient.SqlDataReader
            dtr = cmd.ExecuteReader

            Dim Ret As NastaveniZobrazeniCenNahrad

            If dtr.Read Then

                Dim VarValues As String = dtr("Interface_ReplacingViewSetting") & ""

                Dim Values As Array = Split(VarValues, ";")

                ' The setter writes eight values with no trailing semicolon, so Split gives eight
                ' parts. A null or empty column gives a length other than eight and falls to the
                ' defaults.
                If Values.Length = 8 Then
                    Ret.Valid = True

                    ' Each part counts as set only when Val gives exactly 1. For example, the
                    ' stored text 1;0;0;0;1;0;0;0 makes only ViewSelPrices and ViewPrices_BezDPH
                    ' True.
                    Ret.ViewSelPrices = IIf(Val(Values(0) & "") = 1, True, False)
                    Ret.ViewBuyPrices = IIf(Val(Values(1) & "") = 1, True, False)

                    Ret.ViewPrices_Priplatky = IIf(Val(Values(2) & "") = 1, True, False)
                    Ret.ViewPrices_Sleva = IIf(Val(Values(3) & "") = 1, True, False)

                    Ret.ViewPrices_BezDPH = IIf(Val(Values(4) & "") = 1, True, False)
                    Ret.ViewPrices_VcetneDPH = IIf(Val(Values(5) & "") = 1, True, False)

                    Ret.ViewPrices_BezDPH_PoSleve = IIf(Val(Values(6) & "") = 1, True, False)
                    Ret.ViewPrices_VcetneDPH_PoSleve = IIf(Val(Values(7) & "") = 1, True, False)

                Else

                    ' This fallback shows only the selling prices, and it is the same as the one
                    ' used below for a missing user row.
                    Ret.Valid = False

                    Ret.ViewSelPrices = True

                    Ret.ViewBuyPrices = False

                    Ret.ViewPrices_Priplatky = False
                    Ret.ViewPrices_Sleva = False

                    Ret.ViewPrices_BezDPH = False
                    Ret.ViewPrices_VcetneDPH = False

                    Ret.ViewPrices_BezDPH_PoSleve = False
                    Ret.ViewPrices_VcetneDPH_PoSleve = False
                End If
            Else
                Ret.Valid = False

                Ret.ViewSelPrices = True

                Ret.ViewBuyPrices = False

                Ret.ViewPrices_Priplatky = False
                Ret.ViewPrices_Sleva = False

                Ret.ViewPrices_BezDPH = False
                Ret.ViewPrices_VcetneDPH = False

                Ret.ViewPrices_BezDPH_PoSleve = False
                Ret.ViewPrices_VcetneDPH_PoSleve = False
            End If

            Database.Close(dtr, cmd)

            Return Ret
        End Get
        Set(ByVal NewValue As NastaveniZobrazeniCenNahrad)
            Dim cmd As SqlClient.SqlCommand

            Dim VarValues As String = ""

            ' The order here must match the indexes 0 to 7 that the getter reads.
            VarValues = VarValues & IIf(NewValue.ViewSelPrices = True, "1;", "0;")
            VarValues = VarValues & IIf(NewValue.ViewBuyPrices = True, "1;", "0;")

            VarValues = VarValues & IIf(NewValue.ViewPrices_Priplatky = True, "1;", "0;")
            VarValues = VarValues & IIf(NewValue.ViewPrices_Sleva = True, "1;", "0;")

            VarValues = VarValues & IIf(NewValue.ViewPrices_BezDPH = True, "1;", "0;")
            VarValues = VarValues & IIf(NewValue.ViewPrices_VcetneDPH = True, "1;", "0;")

            VarValues = VarValues & IIf(NewValue.ViewPrices_BezDPH_PoSleve = True, "1;", "0;")
            ' The last flag has no trailing semicolon. Adding one would give Split nine parts and
            ' make the getter treat the text as invalid.
            VarValues = VarValues & IIf(NewValue.ViewPrices_VcetneDPH_PoSleve = True, "1", "0")

            cmd = New SqlClient.SqlCommand("UPDATE UZIVATELE SET Interface_ReplacingViewSetting='" & VarValues & "' where ID=" & CurrentConnection.mdCurrent.User.ID, NETCore.Database.Connection)

            cmd.ExecuteNonQuery()

            Database.Close(cmd)
        End Set
    End Property

End Class
End Namespace
