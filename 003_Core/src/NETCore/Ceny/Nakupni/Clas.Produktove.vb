' Updates stored purchase prices of products from the lines of a received document or delivery
' note that are marked for receipt into stock. AktualizovatNC first counts the matching lines for
' progress reporting, then reads each line and resolves a product ID through Produkt.GetID from
' the line product's group and the document's supplier. It writes the line's unit price through
' the NakupniCena property according to the chosen condition. NakupniCena reads and writes
' SKLAD_Produkty.Cena_Nakupni directly over the shared Database.Connection. A read-only property
' averages positive purchase prices under one parent group.
Imports Core.NETCore.Ceny.Nakupni
Imports Core.NETCore.Doklady.Prijate
Imports Core.NETCore.Produkty
Imports Core.NETCore.UserInterface
Namespace NETCore.Ceny.Nakupni
Public Class Produktove
    ''' <summary>
    ''' IDDoklad is matched against ID_Doklad or ID_DodaciList depending on TypZobrazeni, and only
    ''' lines with PrijmoutNaSklad = 1 count. Any error is shown in a message box instead of being
    ''' rethrown.
    ''' </summary>
    Public Shared Sub AktualizovatNC(ByVal IDDoklad As Integer, ByVal TypZobrazeni As Doklady.Prijate.Enums.TypZobrazeniPolozek, ByVal Podminka As Enums.UpdatePriceCondition)
        Dim SQLReader As SqlClient.SqlDataReader
        Dim SQLcmd As New SqlClient.SqlCommand
        Try
            Dim IDDodavatel As Integer = Doklad.IDDodavatel(IDDoklad)
            SQLcmd.Connection = Database.Connection
            Select Case TypZobrazeni
                Case Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
                    SQLcmd.CommandText = "SELECT COUNT (ID) FROM (SELECT ID FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND ID_Doklad=" & IDDoklad & ") DTBL "
                Case Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDodacihoListu
                    SQLcmd.CommandText = "SELECT COUNT (ID) FROM (SELECT ID FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND ID_DodaciList=" & IDDoklad & ") DTBL "
            End Select
            Dim iCount As Integer = 0
            Dim i As Integer = 0
            ' The count only drives the progress bar, and appending "" lets Val turn a null result
            ' into 0.
            iCount = Val(SQLcmd.ExecuteScalar & "")
            Select Case TypZobrazeni
                Case Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDokladu
                    SQLcmd.CommandText = "SELECT ID,ID_Produkt , Cena_MJ_Nakupni FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1  AND ID_Doklad=" & IDDoklad
                Case Doklady.Prijate.Enums.TypZobrazeniPolozek.PolozkyDodacihoListu
                    SQLcmd.CommandText = "SELECT ID, ID_Produkt , Cena_MJ_Nakupni FROM DOKLADY_Polozky WHERE isnull(PrijmoutNaSklad,0)=1 AND ID_DodaciList=" & IDDoklad
            End Select
            SQLReader = SQLcmd.ExecuteReader
            Do While SQLReader.Read
                ' Lines with no product are skipped, but they still advance the progress counter.
                If Val(SQLReader("ID_Produkt") & "") > 0 Then
                    Dim IDProdukt As Integer = Produkt.GetID(Produkt.IDSkupina(Val(SQLReader("ID_Produkt") & "")), IDDodavatel, True)
                    Dim Cena As Double = Database.cSysnum(SQLReader("Cena_MJ_Nakupni") & "")
                    Select Case Podminka
                        Case Enums.UpdatePriceCondition.All
                            NakupniCena(IDProdukt) = Cena
                        Case Enums.UpdatePriceCondition.NewBigger
                            ' The price is written only if the line price is higher: with a stored
                            ' 10, a line price of 12 writes 12 and a line price of 8 leaves 10.
                            If Cena > NakupniCena(IDProdukt) Then NakupniCena(IDProdukt) = Cena
                        Case Enums.UpdatePriceCondition.NewSmaller
                            ' This is the mirror of NewBigger: with a stored 10, a line price of 8
                            ' writes 8.
                            If Cena < NakupniCena(IDProdukt) Then NakupniCena(IDProdukt) = Cena
                        Case Enums.UpdatePriceCondition.NullOnly
                            ' The price is filled in only where none is stored yet, so existing
                            ' prices are kept.
                            If NakupniCena(IDProdukt) = 0 Then NakupniCena(IDProdukt) = Cena
                    End Select
                End If
                ' Progress is reported before the increment, so i runs from 0 to iCount - 1.
                MainForm.GetNew.RaiseProgress(iCount, i, "Aktualizace pevných nákupních cen/referenčních cen")
                i += 1
            Loop
        Catch
            MsgBox(Translator.LocalizedString(1222) & " " & Err.Description, MsgBoxStyle.Exclamation)
        Finally
            ' This runs on both success and error, closing the reader and command and resetting
            ' the progress display.
            Database.Close(SQLReader, SQLcmd)
            MainForm.GetNew.RaiseProgress()
        End Try
    End Sub


    ''' <summary>
    ''' Nothing is cached, so each read or write runs its own command. A conditional update
    ''' therefore issues a SELECT before the UPDATE.
    ''' </summary>
    Public Shared Property NakupniCena(ByVal IDProdukt As Integer) As Double
        Get
            Dim SQLcmd As New SqlClient.SqlCommand("SELECT Cena_Nakupni FROM SKLAD_Produkty with (nolock) WHERE ID=" & IDProdukt, Database.Connection)
            Dim Result As Double = Database.cSysnum(SQLcmd.ExecuteScalar & "")
            NakupniCena = Result
            Database.Close(SQLcmd)
        End Get
        Set(ByVal value As Double)
            Dim SQLcmd As New SqlClient.SqlCommand("UPDATE SKLAD_Produkty SET Cena_Nakupni=" & Database.cSQLnum(value) & " WHERE ID=" & IDProdukt, Database.Connection)
            SQLcmd.ExecuteNonQuery()
            Database.Close(SQLcmd)
        End Set
    End Property


    Public Shared ReadOnly Property NakupniCena_PrumernaDodavatelska(ByVal IDSkupina As Integer) As Double
        Get
            ' Zero prices are excluded from the average, so the prices 0, 10 and 20 give an
            ' average of 15.
            Dim SQLcmd As New SqlClient.SqlCommand("SELECT AVG(Cena_Nakupni) as Cena_Nakupni FROM SKLAD_Produkty with (nolock) WHERE  Cena_Nakupni >0 AND ID_Parent=" & IDSkupina, Database.Connection)
            Dim Result As Double = Database.cSysnum(SQLcmd.ExecuteScalar & "")
            NakupniCena_PrumernaDodavatelska = Result
            Database.Close(SQLcmd)
        End Get
    End Property
End Class
End Namespace
