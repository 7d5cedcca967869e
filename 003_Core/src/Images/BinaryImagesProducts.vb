' Manages product images in SKLAD_Produkty_Obrazky and keeps the product's Have_Image column equal
' to the number of its image rows. Insert writes through an ADO recordset, while the other members
' use SqlCommand on Database.Connection. Insert, Delete and DeleteAll each call
' UpdateProductImagesCount from their Finally block, so the count is recomputed even when the
' change itself failed. Errors in the SqlCommand members go to an event entry or a message box,
' depending on the user's interface type, and are not rethrown.
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.IO

Namespace Images

''' <summary>
''' Binární obrázky produktů - Třída pro práci s obrázkama produktů uloženýma v databázi
''' </summary>
Public Class BinaryImagesProducts

    ''' <summary>
    ''' vloží obrázek do databáze
    ''' </summary>
    ''' <returns>ID vlozeneho dokumentu</returns>
    Public Shared Function Insert(ByVal Soubor As String, ByVal IDProdukt As Integer, ByVal Nazev As String, ByVal Popis As String) As Integer
        Dim rsImage As New ADODB.Recordset()
        Try
            Dim Jmeno() As String
            Dim Jmeno2() As String
            Dim FileName As String
            Jmeno = Split(Nazev, "\")
            Jmeno2 = Split(Jmeno(Jmeno.Length - 1), ".")
            FileName = Jmeno2(0)

            Dim ID As Integer = NETCore.Database.NewID("SKLAD_Produkty_Obrazky")
            ' As in BinaryImages.Insert, fields are written only if a row with the new ID is
            ' found, and the ID is returned either way.
            rsImage.Open("SELECT * from SKLAD_Produkty_Obrazky where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, 2, 3)
            If Not rsImage.EOF() Then
                rsImage.Fields("ID_Produkt").Value = IDProdukt
                rsImage.Fields("Obrazek_Nazev").Value = FileName
                rsImage.Fields("Obrazek_Popis").Value = Popis
                rsImage.Fields("Obrazek_Soubor").Value = Trim(Format(DateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "ddMMyyyyhhmmss" & Rnd() \ 1))
                rsImage.Fields("Obrazek_Pripona").Value = Right(Soubor, 3)
                rsImage.Fields("Obrazek").AppendChunk(Converter.FileToByte(Soubor))
                rsImage.Update()
            End If
            rsImage.Close()
            Return ID

        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            Return -1
        Finally
            ' Close only if still open: the Try closes it on success, and Open may have failed
            ' before it ever opened. State is a bit mask, so the open bit is tested with And.
            If (rsImage.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsImage.Close()
            ' Runs after both success and the -1 return, so Have_Image reflects whatever rows
            ' actually exist.
            UpdateProductImagesCount(IDProdukt)
        End Try
    End Function

    Public Shared Sub Delete(ByVal ID As Integer)
        Dim SQLCommand As New SqlCommand
        ' The product ID is looked up before the delete because the row that holds it is gone
        ' afterwards, and the recount needs it.
        Dim IDProdukt As Integer = BinaryImagesProducts.IDProdukt(ID)
        Try
            SQLCommand.CommandText = "DELETE SKLAD_Produkty_Obrazky where ID=" & ID
            SQLCommand.Connection = Database.Connection
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The Events interface gets the error as an event entry and every other one a message box.
            ' The error is not rethrown, so callers cannot tell that the delete failed.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString)
            Else
                MsgBox("Chyba v : " + System.Reflection.MethodBase.GetCurrentMethod.ToString + " " + ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQLCommand)
            If IDProdukt <> -1 Then
                UpdateProductImagesCount(IDProdukt)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Removes every image of one product in a single statement. If the delete succeeded, the
    ''' recount in Finally then sets Have_Image to 0.
    ''' </summary>
    Public Shared Sub DeleteAll(ByVal IDProdukt As Integer)
        Dim SQLCommand As New SqlCommand
        SQLCommand.Connection = Database.Connection
        Try
            SQLCommand.CommandText = "DELETE SKLAD_Produkty_Obrazky where ID_Produkt=" & IDProdukt
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQLCommand)
            If IDProdukt <> -1 Then
                UpdateProductImagesCount(IDProdukt)
            End If
        End Try
    End Sub
    Public Shared ReadOnly Property IDProdukt(ByVal ID As Integer) As Integer
        Get
            Dim SQLCommand As New SqlCommand
            SQLCommand.Connection = Database.Connection
            Try
                ' The nolock hint reads without waiting on locks held by other transactions.
                SQLCommand.CommandText = "SELECT ID_Produkt FROM SKLAD_Produkty_Obrazky with (nolock) WHERE ID=" & ID
                ' CInt of Nothing gives 0 when no row matches. After an exception the property
                ' returns nothing explicitly, so it yields 0 as well.
                Return CInt(SQLCommand.ExecuteScalar)
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            Finally
                Database.Close(SQLCommand)
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Načtení obrázku z databáze
    ''' </summary>
    ''' <param name="ID">Id Obrázku</param>
    Public Shared Function GetImage(ByVal ID As Integer) As Image
        Dim SQLCommand As SqlCommand
        Dim Image As Image
        Image = Nothing
        SQLCommand = New SqlCommand("Select Obrazek from SKLAD_Produkty_Obrazky where ID=" & ID, NETCore.Database.Connection)
        Try
            ' ExecuteScalar returns the Obrazek value of the first matching row, converted
            ' implicitly to a byte array. Any failure while reading or decoding leads to the Catch
            ' and a Nothing result.
            Dim Bytes() As Byte = SQLCommand.ExecuteScalar
            Image = Bitmap.FromStream(Converter.ByteToStream(Bytes))
        Catch
            Image = Nothing
        Finally
            Database.Close(SQLCommand)
        End Try
        Return Image
    End Function

    ''' <summary>
    ''' Aktualizuje pocet obrazku u produktu
    ''' </summary>
    ''' <remarks>
    ''' Mely by byt vyuzivany pouze v teto tride
    ''' </remarks>
    Private Shared Sub UpdateProductImagesCount(ByVal IDProdukt As Integer)
        Dim SQLCommand As New SqlCommand
        SQLCommand.Connection = Database.Connection
        Try
            ' The count is computed from the table, not incremented, so repeated or failed calls
            ' cannot make it drift. For example, product 7 with three image rows gets Have_Image =
            ' 3.
            SQLCommand.CommandText = "UPDATE SKLAD_Produkty SET Have_Image=(SELECT Count(ID) FROM SKLAD_Produkty_Obrazky WHERE ID_Produkt=" & IDProdukt & ") where ID=" & IDProdukt
            SQLCommand.ExecuteNonQuery()
        Catch ex As Exception

            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString)
            Else
                MsgBox("Chyba v : " & System.Reflection.MethodBase.GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
            End If
        Finally
            Database.Close(SQLCommand)
        End Try
    End Sub

End Class
End Namespace
