' Fills combo boxes and collections from the GLOBAL_Cenovehladiny table and reads single values
' from one row by ID. UI builds ID-ordered lists and opens the frmListCenoveHladiny picker.
' Hladina answers per-ID lookups of Nazev and Rabat_Procenta, and finds the row flagged
' Referencni. Each method creates its own command on the shared Database.Connection and passes it
' to Database.Close afterwards. The Hladina lookups catch exceptions, report them through the
' events channel or a message box, and return a neutral value instead.
Imports Core.NETCore.EventsPrivate
Namespace NETCore.CenoveHladiny
Public Class UI

    ''' <summary>
    ''' Clears the combo and rebuilds it, storing each row's trimmed Nazev as the text and its ID as
    ''' both DataValue and Tag. It then selects the item whose DataValue equals SelectedItem. For
    ''' example, with IDs 1, 2 and 3 and the default SelectedItem of -1, nothing matches, so index 0
    ''' is selected. An empty table leaves no selection and disables the combo.
    ''' </summary>
    Public Shared Sub GetList(ByVal cBox As Infragistics.Win.UltraWinEditors.UltraComboEditor, Optional ByVal SelectedItem As Integer = -1)
        cBox.Items.Clear()
        Dim cmd As New SqlClient.SqlCommand("SELECT * from GLOBAL_Cenovehladiny with (nolock) ORDER BY ID", Database.Connection)

        Dim lvi As Infragistics.Win.ValueListItem
        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader
        While reader.Read
            lvi = New Infragistics.Win.ValueListItem
            ' Appending "" turns a NULL Nazev into an empty string before Trim.
            lvi.DisplayText = Microsoft.VisualBasic.Trim(reader("Nazev") & "")
            lvi.DataValue = reader("ID")
            lvi.Tag = reader("ID")
            cBox.Items.Add(lvi)
        End While
        Database.Close(reader, cmd)

        ' Exit Sub on the first match stops the fallback below from replacing that selection.
        For i As Integer = 0 To cBox.Items.Count - 1
            If cBox.Items(i).DataValue = SelectedItem Then
                cBox.SelectedIndex = i
                Exit Sub
            End If
        Next

        If cBox.Items.Count > 0 Then cBox.SelectedIndex = 0 Else cBox.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns every ID in ascending order, each stored under its own ID as the Collection key so
    ''' callers can look it up by key. Add throws if the same key arrives twice.
    ''' </summary>
    Public Shared Function GetPriceLevelList() As Microsoft.VisualBasic.Collection
        Dim Seznam As New Microsoft.VisualBasic.Collection
        Dim cmd As New SqlClient.SqlCommand("SELECT * from GLOBAL_Cenovehladiny with (nolock) ORDER BY ID", Database.Connection)
        Dim reader As SqlClient.SqlDataReader
        reader = cmd.ExecuteReader
        While reader.Read
            Seznam.Add(reader("ID"), reader("ID"), Nothing, Nothing)
        End While
        Database.Close(reader, cmd)
        Return Seznam
    End Function

    ''' <summary>
    ''' Shows the picker modally with SelectedID preselected. Returns the chosen ID only when the
    ''' dialog ends with OK, and -1 for any other result.
    ''' </summary>
    Public Shared Function List(ByVal SelectedID As Integer) As Integer
        Dim frm As New frmListCenoveHladiny(SelectedID)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Return frm.iIDSelected Else Return -1
    End Function

End Class

Public Class Hladina

    ''' <summary>
    ''' ExecuteScalar gives Nothing when no row has that ID and DBNull for a NULL column. Appending
    ''' "" maps both to "", so an unknown ID and a failed query both come back as an empty name.
    ''' </summary>
    Public Shared ReadOnly Property Nazev(ByVal ID As Integer) As String
        Get
            Try
                Dim cmd As New SqlClient.SqlCommand("SELECT Nazev from GLOBAL_Cenovehladiny with (nolock) where ID=" & ID, Database.Connection)
                Nazev = Microsoft.VisualBasic.Trim(cmd.ExecuteScalar & "")
                Database.Close(cmd)
            Catch ex As Exception
                ' The Events interface has no one to close a dialog, so the error goes out as
                ' a _textinfo event instead of a message box.
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                Nazev = ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' The scalar is turned into text and passed through Database.cSysnum. Any exception returns 0.
    ''' </summary>
    Public Shared ReadOnly Property RabatProcenta(ByVal ID As Integer) As Double
        Get
            Try
                Dim cmd As New SqlClient.SqlCommand("SELECT Rabat_Procenta from GLOBAL_Cenovehladiny with (nolock) where ID=" & ID, Database.Connection)
                RabatProcenta = Database.cSysnum(cmd.ExecuteScalar & "")
                Database.Close(cmd)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                RabatProcenta = 0
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Separates two outcomes. If no row has Referencni=1, the scalar is empty, Val("") gives 0,
    ''' and the next line turns that into -1; an exception returns 0 instead. With several flagged
    ''' rows, ExecuteScalar reads only the first row returned. The command is closed in Finally, so
    ''' it is released on both paths.
    ''' </summary>
    Public Shared ReadOnly Property IDHladinaReferencni() As Double
        Get
            Dim cmd As New SqlClient.SqlCommand("SELECT ID from GLOBAL_Cenovehladiny with (nolock) where Referencni=1 ", Database.Connection)
            Try
                IDHladinaReferencni = Val(cmd.ExecuteScalar & "")
                If IDHladinaReferencni = 0 Then IDHladinaReferencni = -1
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Global.Core.Login.Enums.InterfaceTypes.Events Then
                    Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(Core.NETCore.EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
                IDHladinaReferencni = 0
            Finally
                Database.Close(cmd)
            End Try
        End Get
    End Property

End Class

End Namespace
