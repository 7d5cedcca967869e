' Fills Infragistics combo editors with rows from GLOBAL_DPH_Sazby and UCTO_DPH_CIS_Sazby, opens
' the CleneniDPH editing dialogs, reads single rates, and runs the per-item and per-document
' stored procedures. Some members use the instance's ADODB connection; others use the shared
' SqlClient connection from NETCore.Database, which is why several are Shared and ignore the
' instance. Each list method clears the combo, loads the rows, and then picks a selection. If
' loading fails, the selection step still runs on whatever items were added before the error.
Namespace Ucto.DPH
    Public Class UI

        Private ADO As ADODB.Connection = Nothing
        Public Sub New(ByVal AdoCn As ADODB.Connection)
            ADO = AdoCn

        End Sub
        ''' <summary>
        ''' No instance is cached: each access creates a new UI bound to whatever
        ''' CurrentConnection.mdCurrent.ADO holds at that moment.
        ''' </summary>
        Public Shared ReadOnly Property DefaultInstance() As UI
            Get
                Dim inst As New UI(CurrentConnection.mdCurrent.ADO)
                Return inst
            End Get
        End Property
        Public Shared ReadOnly Property CustomInstance(ByVal AdoCn As ADODB.Connection) As UI
            Get
                Dim inst As New UI(AdoCn)
                Return inst
            End Get
        End Property

        ''' <summary>
        ''' Shows the item dialog modally and discards its result. Callers cannot tell whether the
        ''' user confirmed or cancelled.
        ''' </summary>
        Public Sub EditCleneniDPH_PolozkaDokladu(ByVal IDPolozka As Integer)
            With New CleneniDPH_PolozkaDokladu(IDPolozka)
                .ShowDialog()

            End With
        End Sub
        ''' <summary>
        ''' Returning inside the With block hands back the dialog's result. This lets the caller
        ''' decide whether to recompute the document.
        ''' </summary>
        Public Function EditCleneniDPH_Doklad(ByVal IDDoklad As Integer) As DialogResult
            With New CleneniDPH_Doklad(IDDoklad)
                Return .ShowDialog()

            End With
        End Function

        ''' <summary>
        ''' Lists only rows with Active=1, ordered by IDKey, with ID as each item's data value.
        ''' Selection tries three things in order: the item whose ID equals SelectedItem; then the
        ''' item matching the product-card default rate; then the first item. With the default
        ''' SelectedItem of -1, the first search matches only if some row has ID -1, so the product
        ''' default normally decides.
        ''' </summary>
        Public Sub Seznam_DPHSazby(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectedItem As Integer = -1)
            cbo.Items.Clear()
            Dim cmd As New SqlClient.SqlCommand
            Dim rd As SqlClient.SqlDataReader = Nothing
            Dim i As Integer
            Dim o As Infragistics.Win.ValueListItem

            Try
                cmd.CommandText = "SELECT * from GLOBAL_DPH_Sazby WHERE Active=1 Order by IDKey "
                cmd.Connection = NETCore.Database.Connection
                ' The reader is opened on the shared SqlClient connection, not on the instance's
                ' ADO connection.
                rd = cmd.ExecuteReader

                Do While rd.Read
                    o = cbo.Items.Add(rd("ID"), Trim(rd("Nazev") & ""))
                    If Val(rd("Active") & "") = 0 Then
                        o.Appearance.ForeColor = Color.Gray
                        o.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                    End If
                Loop
            Catch ex As Exception
                ' Errors go to the private event log when the user works with the Events interface
                ' type, and to a message box otherwise. Either way the exception is swallowed, and
                ' the method continues with the selection loops.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                ' Closes both reader and command even after a failure; rd may still be Nothing
                ' here if ExecuteReader threw.
                NETCore.Database.Close(rd, cmd)

            End Try

            For i = 0 To cbo.Items.Count - 1
                ' DataValue is an Object, so this is a late-bound comparison against the integer
                ' ID.
                If cbo.Items.Item(i).DataValue = SelectedItem Then
                    cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next i

            'nic neni natavene tak se proste vybere sazba u produktu
            SelectedItem = Core.Setting.SettingForSkladProdukty.KartaProduktuDPHSazba
            ' Same linear scan as above, now against the product-card default rate ID.
            For i = 0 To cbo.Items.Count - 1
                If cbo.Items.Item(i).DataValue = SelectedItem Then
                    cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next i

            'nic se nenati vybere se prvni polozka, protoze se rvna 0
            If cbo.Items.Count > 0 Then
                cbo.SelectedIndex = 0
            End If

        End Sub
        ''' <summary>
        ''' Unlike Seznam_DPHSazby, this list includes inactive rows and uses the numeric rate
        ''' Hodnota as each item's data value instead of ID. Active rows come first, then all rows
        ''' are sorted by Nazev. Inactive rows are shown grey and italic.
        ''' </summary>
        Public Sub Seznam_DPHSazby2(ByVal cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal Sazba As Double)
            cbo.Items.Clear()
            Dim cmd As New SqlClient.SqlCommand
            Dim rd As SqlClient.SqlDataReader = Nothing
            Dim i As Integer
            Dim o As Infragistics.Win.ValueListItem

            Try
                'NEPOUZIVAT IDKEY - PRIORITA ZOBRAZENI
                cmd.CommandText = "SELECT * from GLOBAL_DPH_Sazby Order by Active Desc, Nazev Asc "
                cmd.Connection = NETCore.Database.Connection
                rd = cmd.ExecuteReader

                Do While rd.Read
                    o = cbo.Items.Add(rd("Hodnota"), Trim(rd("Nazev") & ""))
                    ' An empty or null Active value becomes 0 through Val, so such rows are styled
                    ' as inactive too.
                    If Val(rd("Active") & "") = 0 Then
                        o.Appearance.ForeColor = Color.Gray
                        o.Appearance.FontData.Italic = Infragistics.Win.DefaultableBoolean.True
                    End If
                Loop
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                NETCore.Database.Close(rd, cmd)

            End Try

            For i = 0 To cbo.Items.Count - 1
                ' This is an exact equality test between the stored Hodnota and the Double
                ' argument. A rate that differs only by rounding finds no match and falls through
                ' to the first item.
                If cbo.Items.Item(i).DataValue = Sazba Then
                    cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next i
            If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0 '= nic

        End Sub

        ''' <summary>
        ''' Builds the list from UCTO_DPH_CIS_Sazby through the instance's ADODB connection. A fixed
        ''' first item with data value -1 is inserted ahead of all rows. The item matching
        ''' IDSelected is selected; otherwise the first item is selected.
        ''' </summary>
        Public Sub Seznam_CleneniDPH(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer)
            Dim rd As New ADODB.Recordset
            Try
                Dim i As Integer
                Dim o As Infragistics.Win.ValueListItem

                Cbo.Items.Clear()

                ' Because this item is always present, the Count > 0 fallback below always selects
                ' it when IDSelected matches nothing.
                o = New Infragistics.Win.ValueListItem
                o.DisplayText = "0. Neuvádí se v přiznání DPH"
                o.DataValue = (-1)
                o.Tag = (-1)
                Cbo.Items.Add(o)

                rd.Open("SELECT     * " & _
                        "FROM       UCTO_DPH_CIS_Sazby " & _
                        "ORDER BY   ID ", ADO, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

                Do While rd.EOF = False

                    o = New Infragistics.Win.ValueListItem
                    ' The label depends on which row numbers are positive. For example, Nazev "X"
                    ' with Vstup_Radek 40 and Vystup_Radek 1 gives "X (40,1)". With Vstup_Radek 40
                    ' and Vystup_Radek 0 it gives "X (40)". With Vstup_Radek 0 and Vystup_Radek 1
                    ' it gives "X (1)". With both 0 or empty it gives "X (neuvádí se) ".
                    If (Val(rd.Fields("Vstup_Radek").Value & "") > 0) And (Val(rd.Fields("Vystup_Radek").Value & "") > 0) Then
                        'Oboje
                        o.DisplayText = Trim(rd.Fields("Nazev").Value & "") & " (" & Val(rd.Fields("Vstup_Radek").Value & "") & "," & Val(rd.Fields("Vystup_Radek").Value & "") & ")"

                    ElseIf (Val(rd.Fields("Vstup_Radek").Value & "") > 0) And (Val(rd.Fields("Vystup_Radek").Value & "") < 1) Then
                        'Pouze vstup
                        o.DisplayText = Trim(rd.Fields("Nazev").Value & "") & " (" & Val(rd.Fields("Vstup_Radek").Value & "") & ")"

                    ElseIf (Val(rd.Fields("Vstup_Radek").Value & "") < 1) And (Val(rd.Fields("Vystup_Radek").Value & "") > 0) Then
                        'Pouze vystup
                        o.DisplayText = Trim(rd.Fields("Nazev").Value & "") & " (" & Val(rd.Fields("Vystup_Radek").Value & "") & ")"

                    Else
                        'Neuvadi se
                        o.DisplayText = Trim(rd.Fields("Nazev").Value & "") & " (neuvádí se) "

                    End If
                    ' DataValue and Tag both hold the row ID, matching the -1 convention of the
                    ' first item.
                    o.DataValue = rd.Fields("ID").Value
                    o.Tag = rd.Fields("ID").Value
                    Cbo.Items.Add(o)


                    rd.MoveNext()
                Loop
                rd.Close()

                For i = 0 To Cbo.Items.Count - 1
                    If Cbo.Items(i).DataValue = IDSelected Then
                        Cbo.SelectedIndex = i
                        Exit Sub
                    End If
                Next
                If Cbo.Items.Count > 0 Then
                    Cbo.SelectedIndex = 0
                End If


            Catch
                ' Reports through RaiseErr using the legacy Err object rather than an exception
                ' variable, and does not rethrow.
                NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, False)
            Finally
                ' State is a bit mask, so the open flag is tested with And. This skips a second
                ' Close after the normal Close above.
                If (rd.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rd.Close()
            End Try
        End Sub
        ''' <summary>
        ''' Shared lookup of Hodnota by ID on the shared SqlClient connection, with the nolock table
        ''' hint. When no row exists, ExecuteScalar returns Nothing, and an empty string is passed
        ''' to cSysnum.
        ''' </summary>
        Public Shared Function GetDPHValue(ByVal IDSazba As Integer) As Double
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("SELECT Hodnota from GLOBAL_DPH_Sazby with (nolock) WHERE ID=" & IDSazba, NETCore.Database.Connection)
            Dim Value As Double = NETCore.Database.cSysnum(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            Return Value

        End Function
        ''' <summary>
        ''' Reverse lookup of a rate's ID by its value, formatted for SQL by cSQLnum. With no ORDER
        ''' BY, if several rows share the value, the first returned row's ID wins. A missing row or
        ''' an ID of 0 is reported as -1.
        ''' </summary>
        Public Shared Function GetDPHIDByValue(ByVal Value As Double) As Integer
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand("SELECT ID from GLOBAL_DPH_Sazby WHERE Hodnota=" & NETCore.Database.cSQLnum(Value), NETCore.Database.Connection)
            Dim ID As Integer = Val(cmd.ExecuteScalar & "")
            NETCore.Database.Close(cmd)
            If ID = 0 Then
                ID = -1
            End If

            Return ID
        End Function


        ''' <summary>
        ''' Runs sp_UCTO_DPH_Polozka through the instance's ADODB connection.
        ''' UctovaniDPH.PreuctovatPolozku runs the same procedure on the shared SqlClient
        ''' connection.
        ''' </summary>
        Public Sub CleneniDPH_Polozka(ByVal IDPolozka As Integer)
            Dim rd As New ADODB.Recordset
            rd.Open("EXEC sp_UCTO_DPH_Polozka " & IDPolozka, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rd = Nothing
        End Sub
        Public Sub CleneniDPH_Doklad(ByVal IDDoklad As Integer)
            Dim rd As New ADODB.Recordset
            rd.Open("EXEC sp_UCTO_DPH_Doklad " & IDDoklad, ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rd = Nothing
        End Sub

        ''' <summary>
        ''' Reads Hodnota of one fixed-ID row through the instance connection, and gives 0 when that
        ''' row is absent.
        ''' </summary>
        Public ReadOnly Property DPHSazbaZakladni() As Double
            Get
                Dim rd As New ADODB.Recordset

                rd.Open("SELECT Hodnota FROM GLOBAL_DPH_Sazby WHERE ID=16028 ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If rd.EOF = False Then
                    DPHSazbaZakladni = NETCore.Database.cSysnum(rd.Fields("Hodnota").Value & "")
                Else
                    DPHSazbaZakladni = 0
                End If
                rd.Close()
                rd = Nothing

            End Get
        End Property
        ''' <summary>
        ''' Same pattern as DPHSazbaZakladni, reading a different fixed-ID row, with 0 when absent.
        ''' </summary>
        Public ReadOnly Property DPHSazbaSnizena() As Double
            Get
                Dim rd As New ADODB.Recordset

                rd.Open("SELECT Hodnota FROM GLOBAL_DPH_Sazby WHERE ID=162211 ", ADO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                If rd.EOF = False Then
                    DPHSazbaSnizena = NETCore.Database.cSysnum(rd.Fields("Hodnota").Value & "")
                Else
                    DPHSazbaSnizena = 0
                End If
                rd.Close()
                rd = Nothing


            End Get
        End Property
    End Class
End Namespace
