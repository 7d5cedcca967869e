' Works with business cases stored in the PRIPADY table. Screen actions (add, edit, delete, list)
' are forwarded late-bound to whatever object is held in Service.cl, and their results are
' converted to Integer or Boolean. Lookups find the case ID either from a linked document or line,
' where the link type selects the table, or from a contact and a case state. A UI helper fills an
' Infragistics combo with the case states, and another runs the stored procedure that re-evaluates
' a case. Every query runs on Database.Connection, and its reader and command are passed to
' Database.Close.
Imports System.Data.SqlClient
Imports Core.NETCore

Namespace ObchodniPripady


    ''' <summary>
    ''' All members are Shared, so callers use them without creating an instance.
    ''' </summary>
    Public Class UI


#Region "SCREEN"
        ''' <summary>
        ''' Service.cl is typed Object, so this call is resolved at run time; cl must be assigned
        ''' first, or the late-bound call fails on Nothing. The returned value is converted with
        ''' CInt.
        ''' </summary>
        Public Shared Function Add() As Integer
            Return CInt(Service.cl.Add())
        End Function


        ''' <summary>
        ''' Passes the contact ID through to the Add member of Service.cl.
        ''' </summary>
        Public Shared Function Add(ByVal IDKontakt As Integer) As Integer
            Return CInt(Service.cl.Add(IDKontakt))
        End Function

        ''' <summary>
        ''' CBool converts whatever Service.cl.Edit returns; a non-numeric, non-Boolean result
        ''' throws an InvalidCastException.
        ''' </summary>
        Public Shared Function Edit(ByVal ID As Integer) As Boolean
            Return CBool(Service.cl.Edit(ID))
        End Function

        ''' <summary>
        ''' Forwards the delete request to Service.cl, using the same late-bound call as Edit.
        ''' </summary>
        Public Shared Function Delete(ByVal ID As Integer) As Boolean
            Return CBool(Service.cl.Delete(ID))
        End Function

        ''' <summary>
        ''' Forwards the list request to Service.cl and converts the result with CInt.
        ''' </summary>
        Public Shared Function List() As Integer
            Return CInt(Service.cl.List())
        End Function
        Public Shared Function List(ByVal IDKontakt As Integer) As Integer
            Return -1
        End Function


#End Region


#Region "GET"

        ''' <summary>
        ''' Returns the ID_Pripad stored on the row with the given ID, in the table that Typ
        ''' selects. The result is -1 when no row has that ID or when Typ is not one of the listed
        ''' link types. Several link types read the same table, so those types differ only in which
        ''' document the caller means.
        ''' </summary>
        Public Shared Function GetIDPripadu(ByVal ID As Integer, ByVal Typ As Enums.TypVazby) As Integer


            Dim cmdSql As SqlClient.SqlCommand
            Dim oRec As SqlClient.SqlDataReader

            ' Every branch follows the same steps: a parameterised query by primary key, a single
            ' Read, then Database.Close.
            Select Case Typ
                Case Enums.TypVazby.PoptavkaOdberatele
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM POPTAVKY WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    ' Val(value & "") turns a DBNull column into an empty string, and Val gives 0
                    ' for that. So a row that exists but has no case returns 0, while a missing
                    ' row returns -1.
                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)
                Case Enums.TypVazby.PoptavkaOdberatelePolozka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM POPTAVKY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                ' Supplier inquiries share the POPTAVKY table with customer inquiries.
                Case Enums.TypVazby.PoptavkaDodavateli
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM POPTAVKY WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.NabidkaDodavatele
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM NABIDKY WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.NabidkaDodavatelePolozka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM NABIDKY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)
                Case Enums.TypVazby.ObjednavkaOdberatele
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM OBJEDNAVKY WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.ObjednavkaOdberatelePolozka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM OBJEDNAVKY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                ' The indirect supplier order line reads OBJEDNAVKY_Polozky, the same table as the
                ' customer order line.
                Case Enums.TypVazby.ObjednavkaDodavateliPolozkaNeprima
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM OBJEDNAVKY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.Prijemka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM DOKLADY_Prijemky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                ' Receipt lines, received delivery-note lines and issued-invoice lines all read
                ' DOKLADY_Polozky.
                Case Enums.TypVazby.PrijemkaPolozka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM DOKLADY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.PrijatyDodaciListPolozka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM DOKLADY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.VydanaFaktura
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM DOKLADY WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.VydanaFakturaPolozka
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM DOKLADY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.NakladovyList
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM DOPRAVA_NakladoveListy WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.Smlouva
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM SMLOUVY WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)
                Case Enums.TypVazby.ReklamaceOdberatele
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM REKLAMACE WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)


                ' Supplier complaints share the REKLAMACE table with customer complaints, and both
                ' return directions read VRACENKY_Polozky.
                Case Enums.TypVazby.ReklamaceDodavateli
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM REKLAMACE WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                Case Enums.TypVazby.VraceniOdberatelem
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM VRACENKY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)


                Case Enums.TypVazby.VraceniDodavateli
                    cmdSql = New SqlClient.SqlCommand("SELECT ID_Pripad FROM VRACENKY_Polozky WHERE ID=@ID", Database.Connection)
                    cmdSql.Parameters.AddWithValue("@ID", ID)
                    oRec = cmdSql.ExecuteReader

                    If oRec.Read = True Then
                        GetIDPripadu = Val(oRec("ID_Pripad") & "")
                    Else
                        GetIDPripadu = -1
                    End If
                    Database.Close(oRec, cmdSql)

                ' Any link type not listed here returns -1 without running a query.
                Case Else
                    GetIDPripadu = -1
            End Select

        End Function

        ''' <summary>
        ''' Finds a case of the contact whose state matches IDStav, with Vyber choosing how the
        ''' match is made. Vyber must be one of the five handled values, because cmdSql is assigned
        ''' only in those cases.
        ''' </summary>
        Public Shared Function GetIDPripadu(ByVal IDKontakt As Integer, ByVal IDStav As Enums.StavPripadu, ByVal Vyber As Enums.TypVyberuStavu) As Integer

            Dim cmdSql As SQLCommand
            Dim oRec As SqlDataReader

            Select Case Vyber
                Case Enums.TypVyberuStavu.PouzePresnyStav
                    ' No aggregate and no ORDER BY are used here, so if the contact has several
                    ' cases in this exact state, the first row the server returns is taken. If
                    ' there are none, Read fails and the result is -1.
                    cmdSql = New SQLCommand("SELECT ID FROM PRIPADY WHERE ID_Stav=@IDStav AND IDKontakt=@IDKontakt ", Database.Connection)

                Case Enums.TypVyberuStavu.PrvniPred
                    ' The Pred and Po variants filter on the state (<= or >=) and then take the
                    ' lowest or highest case ID, not the case with the nearest state. Example: the
                    ' contact has case 5 in state 2 and case 8 in state 4. With IDStav 3, PrvniPo
                    ' gives 8 and PosledniPred gives 5.
                    cmdSql = New SQLCommand("SELECT min(ID) as ID FROM PRIPADY WHERE ID_Stav<=@IDStav AND IDKontakt=@IDKontakt ", Database.Connection)
                Case Enums.TypVyberuStavu.PosledniPred
                    cmdSql = New SQLCommand("SELECT max(ID) as ID FROM PRIPADY WHERE ID_Stav<=@IDStav AND IDKontakt=@IDKontakt ", Database.Connection)

                Case Enums.TypVyberuStavu.PrvniPo
                    cmdSql = New SQLCommand("SELECT min(ID) as ID FROM PRIPADY WHERE ID_Stav>=@IDStav AND IDKontakt=@IDKontakt ", Database.Connection)
                Case Enums.TypVyberuStavu.PosledniPo
                    cmdSql = New SQLCommand("SELECT max(ID) as ID FROM PRIPADY WHERE ID_Stav>=@IDStav AND IDKontakt=@IDKontakt ", Database.Connection)
            End Select

            ' The enum is passed as its Integer value, so it is compared numerically with ID_Stav.
            cmdSql.Parameters.AddWithValue("@IDStav", CInt(IDStav))
            cmdSql.Parameters.AddWithValue("@IDKontakt", IDKontakt)

            oRec = cmdSql.ExecuteReader
            ' An aggregate query always returns one row. When nothing matches, ID is NULL and Val
            ' yields 0, so the min/max variants return 0 rather than -1 (for example, PrvniPred
            ' with IDStav below every state of the contact).
            If oRec.Read = True Then
                GetIDPripadu = Val(oRec("ID") & "")
            Else
                GetIDPripadu = -1
            End If
            Database.Close(oRec, cmdSql)
        End Function


#End Region


#Region "UI"

        ''' <summary>
        ''' Rebuilds the combo from PRIPADY_CIS_Stavy in ID order and selects the entry whose value
        ''' equals IDSelected. If no entry matches, the first entry is selected.
        ''' </summary>
        Public Shared Sub GetList_StavPripadu(ByVal Cbo As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal IDSelected As Integer)

            ' Clearing first means repeated calls do not duplicate entries.
            Cbo.Items.Clear()


            Dim cmdSql As SQLCommand
            Dim oRec As SqlDataReader

            cmdSql = New SQLCommand("SELECT ID,Nazev,Popis FROM PRIPADY_CIS_Stavy ORDER BY ID ", Database.Connection)
            oRec = cmdSql.ExecuteReader
            Do While oRec.Read = True
                ' The state ID, passed through Val, becomes the item's DataValue, and the trimmed
                ' Nazev becomes its display text; a NULL ID is stored as 0.
                Cbo.Items.Add(Val(oRec("ID") & ""), Trim(oRec("Nazev") & ""))
            Loop
            Database.Close(oRec, cmdSql)


            Dim i As Integer

            ' The scan stops at the first item whose value matches, so only one entry is ever
            ' selected.
            For i = 0 To Cbo.Items.Count - 1
                If Cbo.Items(i).DataValue = IDSelected Then
                    Cbo.SelectedIndex = i
                    Exit Sub
                End If
            Next

            ' Reached only when no item matched IDSelected.
            Cbo.SelectedIndex = 0


        End Sub

        ''' <summary>
        ''' Executes sp_PRIPAD_VyhodnoceniStavu for one case. Any exception is reported through
        ''' UserInterface.UI.RaiseErr, together with the current method, instead of being passed to
        ''' the caller.
        ''' </summary>
        Public Shared Sub Vyhodnotit_StavZpracovani(ByVal IDPripad As Integer)
            Dim cmdSQL As SqlClient.SqlCommand
            Try
                cmdSQL = New SqlCommand("EXEC sp_PRIPAD_VyhodnoceniStavu @IDPripad", Database.Connection)
                cmdSQL.Parameters.AddWithValue("@IDPripad", IDPripad)
                cmdSQL.ExecuteNonQuery()
                Database.Close(cmdSQL)
            Catch ex As Exception
                ' Err.Source and Err.Description reflect the exception just caught in this block.
                UserInterface.UI.RaiseErr("Chyba ve : (" & Err.Source & ") - " & Err.Description, System.Reflection.MethodInfo.GetCurrentMethod, True)
            End Try
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Holds the object that the screen methods of UI forward their calls to.
    ''' </summary>
    Public Class Service
        ''' <summary>
        ''' Declared without a type, so it is Object and every call made through it is late-bound;
        ''' it holds Nothing until something assigns it.
        ''' </summary>
        Public Shared cl
    End Class

End Namespace
