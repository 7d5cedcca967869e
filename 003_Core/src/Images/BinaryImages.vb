' Stores, deletes and loads images kept as binary blobs in GLOBAL_Images, each tied to a document
' ID and an attachment type. Insert and GetImage work through ADO recordsets on the current
' connection. These are opened dynamic with optimistic locking (2, 3), so writes go through the
' recordset's Update.
Imports System.Data.SqlClient
Imports Core.NETCore
Imports Core.IO
Imports Core.IO.Files.Enums

Namespace Images

''' <summary>
''' Binární obrázky - Třída pro práci s obrázkama uloženýma v databázi
''' </summary>
Public Class BinaryImages

    ''' <summary>
    ''' vloží obrázek do databáze
    ''' </summary>
    ''' <returns>vraci ID inzertovaneho obrazku</returns>
    Public Shared Function Insert(ByVal Soubor As String, ByVal IDDokument As Integer, ByVal Typ As AttachDocType, ByVal Nazev As String, ByVal Popis As String) As Integer
        Try
            Dim Jmeno() As String
            Dim Jmeno2() As String
            Dim FileName As String
            ' Strips folder and extension from Nazev. "C:\foto\auto.jpg" splits to "auto.jpg",
            ' then to "auto". With several dots only the part before the first one is kept, so
            ' "a.b.jpg" gives "a".
            Jmeno = Split(Nazev, "\")
            Jmeno2 = Split(Jmeno(Jmeno.Length - 1), ".")
            FileName = Jmeno2(0)

            Dim rsImage As New ADODB.Recordset()
            ' Fields are written only when a row with this ID already exists after NewID.
            ' Otherwise the recordset is empty, nothing is stored, and the ID is still returned.
            Dim ID As Integer = NETCore.Database.NewID("GLOBAL_Images")
            rsImage.Open("SELECT * from GLOBAL_Images where ID=" & ID, Core.CurrentConnection.mdCurrent.ADO, 2, 3)


            If Not rsImage.EOF() Then
                rsImage.Fields("ID_Doc").Value = IDDokument
                rsImage.Fields("ID_DocType").Value = Typ
                rsImage.Fields("Obrazek_Nazev").Value = FileName
                rsImage.Fields("Obrazek_Popis").Value = Popis
                ' The stored name comes from the server time. Rnd() \ 1 rounds the random value to
                ' 0 or 1, and that digit is appended to the format pattern.
                rsImage.Fields("Obrazek_Soubor").Value = Trim(Format(DateTime.ServerDateTime.DefaultInstance.GetServerDateTime, "ddMMyyyyhhmmss" & Rnd() \ 1))
                ' The extension is the last three characters of the path, e.g. "pic.jpg" gives
                ' "jpg".
                rsImage.Fields("Obrazek_Pripona").Value = Right(Soubor, 3)
                rsImage.Fields("Obrazek").AppendChunk(Converter.FileToByte(Soubor))
                rsImage.Update()
            End If
            rsImage.Close()
            Return ID
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
            ' -1 tells the caller the insert failed, after RaiseErr has reported it.
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Smazání obrázku z databáze
    ''' </summary>
    ''' <param name="ID">id fotografie, která má být vymazana</param>
    Public Shared Sub Delete(ByVal ID As Integer)
        Try
            Dim rsImages As New ADODB.Recordset
            rsImages.Open("DELETE GLOBAL_Images where ID=" & ID, CurrentConnection.mdCurrent.ADO, 2, 3)
            rsImages = Nothing
        Catch
            NETCore.UserInterface.UI.RaiseErr(Err.Description, System.Reflection.MethodBase.GetCurrentMethod, True)
        End Try
    End Sub
    ''' <summary>
    ''' Načtení obrázku z databáze
    ''' </summary>
    ''' <param name="ID">Id Obrázku</param>
    Public Shared Function GetImage(ByVal ID As Integer) As Image
        Dim rsImage As ADODB.Recordset
        Dim Image As Image
        Image = Nothing
        Try
            rsImage = New ADODB.Recordset
            rsImage.Open("Select * from GLOBAL_Images where ID=" & ID, CurrentConnection.mdCurrent.ADO, 2, 3)
            If Not rsImage.EOF() Then
                ' GetChunk with ActualSize reads the whole blob in one call before it is decoded
                ' into a Bitmap. A missing row or any exception leaves Image as Nothing.
                Image = Bitmap.FromStream(Converter.ByteToStream(rsImage.Fields("Obrazek").GetChunk(rsImage.Fields("Obrazek").ActualSize)))
            End If
            rsImage.Close()
            rsImage = Nothing
        Catch
        End Try
        Return Image
    End Function
End Class
End Namespace
