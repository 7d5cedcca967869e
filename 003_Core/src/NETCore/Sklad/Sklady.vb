' Shared members look up rows by ID in PROVOZOVNY_CIS_Sklady, the PROVOZOVNY_Strediska_Sklady link
' table and SKLAD_Karty. Each builds its SQL by joining integer arguments into the text and runs
' it on Database.Connection. It then passes the command, and the reader where one is used, to
' Database.Close in Finally, so Close also runs after a Return inside Try. Scalar results go
' through Val(x & ""), which turns a missing row or a NULL value into 0 before any comparison.
' PovolitPristupStrediska relies on MaPristupStredisko to decide whether to write.
Imports InterfaceDefinition
Namespace NETCore.Sklad
    ''' <summary>
    ''' Shared helpers that read store records. Each reports an error by event in the Events interface
    ''' or by message box otherwise, then returns a fallback value.
    ''' </summary>
    Public Class Sklady


        ''' <summary>
        ''' Builds the list of stores flagged EshopView=1. Each row becomes a StockItem with the ID,
        ''' the trimmed NameEshop, a literal True and the two EshopFictive columns as read.
        ''' Returning from inside Try works because Result is fully built before Finally closes the
        ''' reader. On any failure the partly filled Result is dropped and a fresh
        ''' StockViewSetting(True) is returned, so callers get the same kind of object whether or
        ''' not the query succeeded.
        ''' </summary>
        Shared ReadOnly Property EshopStockConfiguration As StockViewSetting
            Get
                Dim nobjcmd As SqlClient.SqlCommand
                Dim nobjread As SqlClient.SqlDataReader
                Dim Result As New StockViewSetting(True)
                Dim nSQL As String


                nSQL = "SELECT ID, NameEshop, EshopFictiveStateShow, EshopFictiveState FROM PROVOZOVNY_CIS_SKLADY WHERE EshopView=1"

                nobjcmd = New SqlClient.SqlCommand(nSQL, Database.Connection)
                Try
                    nobjread = nobjcmd.ExecuteReader
                    While nobjread.Read
                        Result.Items.Add(New StockItem(nobjread("ID"), nobjread("NameEshop").ToString.Trim, True, nobjread("EshopFictiveStateShow"), nobjread("EshopFictiveState")))
                    End While
                    Return Result

                Catch ex As Exception
                    ' GetCurrentMethod reports the property accessor, for example
                    ' get_EshopStockConfiguration, so the message shows which lookup failed.
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                       NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return New StockViewSetting(True)
                Finally
                    Database.Close(nobjread, nobjcmd)
                End Try

            End Get
        End Property

        ''' <summary>
        ''' True when at least one link row pairs the given store and Stredisko; duplicate rows do
        ''' not matter since any count above zero counts. The argument order, IDStredisko first,
        ''' differs from PovolitPristupStrediska. When the query throws, the getter reaches End Get
        ''' without a Return and so yields False, the Boolean default.
        ''' </summary>
        Shared ReadOnly Property MaPristupStredisko(ByVal IDStredisko As Integer, ByVal IDSklad As Integer) As Boolean
            Get
                Dim nobjcmd As New SqlClient.SqlCommand
                Try
                    nobjcmd.CommandText = "SELECT count(ID) as cid from PROVOZOVNY_Strediska_Sklady WHERE ID_Sklad=" & IDSklad & " AND ID_Stredisko=" & IDStredisko
                    nobjcmd.Connection = Database.Connection
                    Return IIf(Val(nobjcmd.ExecuteScalar & "") > 0, True, False)
                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If

                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' True only when ID_Level is exactly 1. A missing store or a NULL level gives Val 0 and so
        ''' False, as does an error, which falls out of Catch to the default False. The nolock hint
        ''' reads without waiting for locks, so uncommitted values may be seen.
        ''' </summary>
        Shared ReadOnly Property JeHlavni(ByVal IDSklad As Integer) As Boolean
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT ID_Level FROM PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return IIf(Val(nobjcmd.ExecuteScalar & "") = 1, True, False)

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Returns the store's ID_Stredisko, or -1 when the lookup fails.
        ''' </summary>
        Shared ReadOnly Property IDStredisko(ByVal IDSklad As Integer) As Integer
            Get
                Dim nobjcmd As New SqlClient.SqlCommand
                Dim res As Integer

                Try
                    nobjcmd.CommandText = "SELECT ID_Stredisko FROM PROVOZOVNY_CIS_Sklady where ID=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    res = Val(nobjcmd.ExecuteScalar & "")
                    ' 0 is folded into -1, so a missing store, a NULL ID_Stredisko and a stored 0
                    ' all look the same to callers. For example, an unknown ID 999 gives Nothing,
                    ' then "", then Val 0, so the result is -1.
                    If res = 0 Then Return -1
                    Return res

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return -1
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property
        ''' <summary>
        ''' Finds the level-1 store of a Stredisko with the same ID_Level=1 test that JeHlavni uses.
        ''' If several rows match, ExecuteScalar takes the first row returned, and without ORDER BY
        ''' that order is not fixed. No match or a failure gives -1.
        ''' </summary>
        Shared ReadOnly Property IDHlavniSkladStrediska(ByVal IDStredisko As Integer) As Integer
            Get
                Dim nobjcmd As New SqlClient.SqlCommand
                Dim res As Integer

                Try
                    nobjcmd.CommandText = "SELECT ID FROM PROVOZOVNY_CIS_Sklady WHERE ID_Level=1 AND ID_Stredisko=" & IDStredisko
                    nobjcmd.Connection = Database.Connection
                    res = Val(nobjcmd.ExecuteScalar & "")
                    If res = 0 Then Return -1
                    Return res

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return -1
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Writes a store-to-Stredisko link only when MaPristupStredisko finds none, so a second
        ''' call with the same pair writes nothing.
        ''' </summary>
        Shared Sub PovolitPristupStrediska(ByVal IDSklad As Integer, ByVal IDStredisko As Integer)
            Dim nobjcmd As New SqlClient.SqlCommand
            Try
                ' Database.NewID is called while the text is built, before the access check. It
                ' therefore runs even when the link already exists and the statement is never
                ' executed. The UPDATE fills both columns of the row with that ID.
                nobjcmd.CommandText = "UPDATE PROVOZOVNY_Strediska_Sklady SET ID_Stredisko=" & IDStredisko & ", ID_Sklad=" & IDSklad & " WHERE ID=" & Database.NewID("PROVOZOVNY_Strediska_Sklady")
                nobjcmd.Connection = Database.Connection
                ' A lookup error inside MaPristupStredisko is reported there and reads as False,
                ' so the UPDATE still runs.
                If MaPristupStredisko(IDStredisko, IDSklad) = False Then
                    nobjcmd.ExecuteNonQuery()
                End If

            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                Else
                    MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(nobjcmd)
            End Try


        End Sub

        ''' <summary>
        ''' True only for Locked = 1. Any other value, a missing row, NULL, or an error that falls
        ''' out of Catch to the default gives False.
        ''' </summary>
        Shared ReadOnly Property JeUzamceny(ByVal IDSklad As Integer) As Boolean
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT Locked FROM PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return IIf(Val(nobjcmd.ExecuteScalar & "") = 1, True, False)

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Uses the same exact-1 test as JeUzamceny, applied to Archivace; here Catch returns False
        ''' explicitly.
        ''' </summary>
        Shared ReadOnly Property JeArchivovany(ByVal IDSklad As Integer) As Boolean
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT Archivace FROM PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return IIf(Val(nobjcmd.ExecuteScalar & "") = 1, True, False)

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Returns the trimmed Number text. A missing row or NULL gives an empty string, while
        ''' "---" appears only when the query throws, so callers can tell the two cases apart.
        ''' </summary>
        Shared ReadOnly Property CisloSkladu(ByVal IDSklad As Integer) As String
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT Number FROM PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return Trim(nobjcmd.ExecuteScalar & "")

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return "---"
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Works like CisloSkladu but for Name: empty on a missing row or NULL, "---" only on an
        ''' error.
        ''' </summary>
        Shared ReadOnly Property NazevSkladu(ByVal IDSklad As Integer) As String
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT Name FROM PROVOZOVNY_CIS_Sklady with (nolock) where ID=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return Trim(nobjcmd.ExecuteScalar & "")

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                    Return "---"
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' True when any store names this one as ID_Parent; only direct children are counted, not
        ''' deeper levels. An error yields False, the Boolean default.
        ''' </summary>
        Shared ReadOnly Property MaPodsklady(ByVal IDSklad As Integer) As Boolean
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT count(*) FROM PROVOZOVNY_CIS_Sklady with (nolock) where ID_Parent=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return IIf(Val(nobjcmd.ExecuteScalar & "") > 0, True, False)

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Counts SKLAD_Karty rows for the store and inverts the result. Zero rows, including an
        ''' unknown store ID, means empty; one or more means not empty. If the query throws, the
        ''' getter falls through to False, which reads as not empty.
        ''' </summary>
        Shared ReadOnly Property JePrazdny(ByVal IDSklad As Integer) As Boolean
            Get
                Dim nobjcmd As New SqlClient.SqlCommand

                Try
                    nobjcmd.CommandText = "SELECT count(*) FROM SKLAD_Karty with (nolock) where ID_Sklad=" & IDSklad
                    nobjcmd.Connection = Database.Connection
                    Return IIf(Val(nobjcmd.ExecuteScalar & "") > 0, False, True)

                Catch ex As Exception
                    If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                        NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
                    Else
                        MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
                    End If
                Finally
                    Database.Close(nobjcmd)
                End Try
            End Get
        End Property
    End Class
End Namespace
