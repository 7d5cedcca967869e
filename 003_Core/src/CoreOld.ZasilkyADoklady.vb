' Manages customer shipments, supplier shipments with their items, and reads and links documents,
' all through ADO recordsets on the current connection (one list loader uses SqlClient). Customer
' shipments stay open per contact: ZASILKA_GetIDZasilka reuses the open one or creates it, and
' ZASILKA_Uzavrit closes it so the next call starts a new one. ZASILKY_Add can first ask the user
' through a dialog whether to create a new supplier shipment, reuse the latest unsent one from
' ZASILKY_IDOtevrene, or cancel; items are then added with ZASILKY_AddPolozka. New rows are made
' by opening the row whose ID NewID returns and filling its fields before Update. The DOKLADY part
' reads single document columns, keeps link rows between documents, and fills combo boxes.
Imports System.Convert
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports System.Reflection.MethodBase
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum

Imports Core.Enums
Imports Core.NETCore
Imports Core.NETCore.UserInterface
Imports Core.NETCore.Database
Imports Core.NETCore.Setting
Imports Core.NETCore.Translator
Imports dx = Core.NETCore.Database


Partial Public Class CoreOld

#Region "ZASILKY"

    ''' <summary>
    ''' Returns the ID of the contact's first shipment whose Je_Uzavrena is 0 or null, so repeated
    ''' calls return the same shipment until ZASILKA_Uzavrit marks it closed. Only when none is open
    ''' does it fill a new row with the contact, server time, number, current user and the open
    ''' flag.
    ''' </summary>
    Public Function ZASILKA_GetIDZasilka(ByVal IDKontakt As Integer) As Integer

        Dim rec As New ADODB.Recordset

        rec.Open("SELECT * from ZASILKY WHERE      ID_Kontakt=" & IDKontakt & " AND            isnull(Je_Uzavrena,0)=0 ", CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

        If Not rec.EOF Then
            ZASILKA_GetIDZasilka = rec.Fields("ID").Value
        Else
            rec.Close()
            ' The new row is the one at the ID from NewID; this branch writes into it without
            ' checking EOF, unlike ZASILKY_Add.
            rec.Open("SELECT * from ZASILKY where ID=" & NewID("ZASILKY"), CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

            rec.Fields("ID_Kontakt").Value = IDKontakt
            rec.Fields("Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()
            ' The number is the contact ID followed directly by twelve digits of server time in
            ' the order day, month, year, hour, minute; contact 57 gives "57" plus those twelve
            ' digits.
            rec.Fields("Cislo").Value = IDKontakt & "" & Microsoft.VisualBasic.Format(Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime(), "ddMMyyyyhhmm")
            rec.Fields("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
            rec.Fields("Je_Uzavrena").Value = 0
            rec.Update()

            ZASILKA_GetIDZasilka = rec.Fields("ID").Value
        End If
        rec.Close()
        rec = Nothing

    End Function


    ''' <summary>
    ''' Runs the UPDATE through Recordset.Open, which returns no rows, so the recordset is only
    ''' released. True means no exception was raised, even when no row had that ID; any exception
    ''' gives False.
    ''' </summary>
    Public Function ZASILKA_Uzavrit(ByVal IDZasilka As Integer) As Boolean
        Try
            Dim rec As New ADODB.Recordset
            rec.Open("UPDATE ZASILKY SET Je_Uzavrena=1 where ID=" & IDZasilka, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

            rec = Nothing

            Return True
        Catch

            Return False

        End Try
    End Function

#End Region


#Region "Zásilky Dodavatelů"
    ''' <summary>
    ''' Picks the unsent shipment with the highest ID, where a null Odeslano counts as unsent, and
    ''' returns -1 when there is none.
    ''' </summary>
    Public Function ZASILKY_IDOtevrene(IDDodavatel As Integer) As Integer

        Dim rec As New ADODB.Recordset

        rec.Open("SELECT TOP 1 * from ZASILKY_DODAVATEL WHERE          isnull(Odeslano,0)=0 AND                ID_Kontakt=" & IDDodavatel & " ORDER BY       ID Desc",
                 CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

        If Not rec.EOF Then
            ' Appending "" turns a Null field into an empty string before Val, which then yields 0
            ' instead of failing.
            ZASILKY_IDOtevrene = Val(rec.Fields("ID").Value & "")
        Else
            ZASILKY_IDOtevrene = -1
        End If

        rec.Close()
        rec = Nothing

    End Function

    ''' <summary>
    ''' With VolbaVytvoreni the dialog decides: Nova falls through to creating a row, Otevrena
    ''' returns the newest unsent shipment (or -1 if there is none), and Storno returns -1. Without
    ''' it a row is always attempted. The result is the new ID, or -1 when the NewID row cannot be
    ''' opened.
    ''' </summary>
    Public Function ZASILKY_Add(IDDodavatel As Integer, Optional Poznamka As String = "", Optional VolbaVytvoreni As Boolean = False) As Integer

        If VolbaVytvoreni = True Then

            Select Case internal_ZASILKY_VolbaTypu(IDDodavatel)

                Case TypVytvoreniZasilky.Nova

                Case TypVytvoreniZasilky.Otevrena
                    Return MdCore.df.ZASILKY_IDOtevrene(IDDodavatel)
                Case TypVytvoreniZasilky.Storno
                    Return -1

            End Select

        End If

        Dim rec As New ADODB.Recordset

        rec.Open("SELECT * from ZASILKY_DODAVATEL where ID=" & NewID("ZASILKY_DODAVATEL"), CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)


        If Not rec.EOF Then

            rec.Fields("ID_Stredisko").Value = CurrentConnection.mdCurrent.IDStredisko
            rec.Fields("ID_Uzivatel").Value = CurrentConnection.mdCurrent.User.ID
            rec.Fields("Datum").Value = Core.DateTime.mdDateTime.ServerDateTime.DefaultInstance.GetServerDateTime()

            ' The shipment number comes from the numbering series for the supplier-shipment
            ' document kind, not from the row ID.
            rec.Fields("Cislo").Value = CislenaRada_Konecna(enums_DokladyDruhy.Zasilka_Dodavateli)

            ' New shipments start with one parcel, no supplier number, not sent, and valid.
            rec.Fields("Baliky").Value = 1
            rec.Fields("ID_Kontakt").Value = IDDodavatel
            rec.Fields("Cislo_Dod").Value = ""
            rec.Fields("Odeslano").Value = 0
            rec.Fields("Odeslano_Datum").Value = Nothing
            rec.Fields("Poznamka").Value = Poznamka
            rec.Fields("Valid").Value = 1
            rec.Update()

            ZASILKY_Add = Val(rec.Fields("ID").Value & "")
        Else
            ZASILKY_Add = -1
        End If
        rec.Close()
        rec = Nothing

    End Function

    ''' <summary>
    ''' Stores the product's group product (from IDSkupina) instead of the given product, and the
    ''' name of that group product's base unit as text. Typ decides where IDVazba goes:
    ''' ZboziReklamovane writes it to VZB_ID_Reklamace, the other four handled kinds write it to
    ''' VZB_ID_Doklad, and any other Typ writes neither. The source document, item and receipt item
    ''' IDs are stored as given, with -1 when omitted.
    ''' </summary>
    Public Function ZASILKY_AddPolozka(
                                        IDZasilka As Integer,
                                        Typ As PolozkaZasilkyDodavateli,
                                        IDProdukt As Integer,
                        Optional Mnozstvi As Double = 1,
                        Optional IDVazba As Integer = -1,
                        Optional IDZdrojDoklad As Integer = -1,
                        Optional IDPolozkaZdrojDokladu As Integer = -1,
                        Optional IDPolozkaZdrojDokladuPrejimka As Integer = -1
                       ) As Integer

        Dim rec As New ADODB.Recordset

        rec.Open("SELECT * from ZASILKY_DODAVATEL_Polozky WHERE ID=" & NewID("ZASILKY_DODAVATEL_Polozky"), CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

        If Not rec.EOF Then

            rec.Fields("ID_Zasilka").Value = IDZasilka
            rec.Fields("ID_Duvod").Value = Typ

            Dim IDSkupinaProdukt As Integer = NETCore.Produkty.Produkt.IDSkupina(IDProdukt)

            rec.Fields("ID_Produkt").Value = IDSkupinaProdukt
            rec.Fields("Poznamka").Value = ""

            rec.Fields("Mnozstvi").Value = Mnozstvi

            Dim IDMernaJednotka_Zakladni As Integer = MdCore.df.PRODUKTY_GetIDMernaJednotka_Zakladni(IDSkupinaProdukt)
            ' MJ keeps the unit as text produced by ToString of the unit list item, so later
            ' renaming of the unit does not change stored items.
            rec.Fields("MJ").Value = CType(NETCore.Ciselniky.Ciselnik.GetItem(IDMernaJednotka_Zakladni), Ciselniky.MernaJednotka).ToString


            Select Case Typ
                Case PolozkaZasilkyDodavateli.ZboziReklamovane
                    rec.Fields("VZB_ID_Reklamace").Value = IDVazba
                    If IDZdrojDoklad = -1 Then IDZdrojDoklad = -1
                    If IDPolozkaZdrojDokladu = -1 Then IDPolozkaZdrojDokladu = -1

                Case PolozkaZasilkyDodavateli.ZboziJinaCena
                    rec.Fields("VZB_ID_Doklad").Value = IDVazba

                Case PolozkaZasilkyDodavateli.ZboziNavic
                    rec.Fields("VZB_ID_Doklad").Value = IDVazba

                Case PolozkaZasilkyDodavateli.ZboziNeobjednano
                    rec.Fields("VZB_ID_Doklad").Value = IDVazba

                Case PolozkaZasilkyDodavateli.ZboziPoskozene
                    rec.Fields("VZB_ID_Doklad").Value = IDVazba
            End Select

            rec.Fields("ID_Doklad_Zdroj").Value = IDZdrojDoklad
            rec.Fields("ID_Doklad_Zdroj_Polozka").Value = IDPolozkaZdrojDokladu
            rec.Fields("ID_Doklad_Zdroj_Polozka_Prejimka").Value = IDPolozkaZdrojDokladuPrejimka

            ' The foreign code and name are copied from the source document item; when no
            ' DOKLADY_Polozky row has that ID, both are stored empty.
            Dim CC As New structure_CiziCislo
            CC = int_ZASILKY_GetCiziCislo(IDPolozkaZdrojDokladu)

            rec.Fields("Cizi_Kod").Value = CC.CiziKod
            rec.Fields("Cizi_Nazev").Value = CC.CiziNazev

            rec.Update()

        End If
        rec.Close()
        rec = Nothing
    End Function
    ''' <summary>
    ''' Both fields start empty, so a missing item row returns two empty strings. Null fields become
    ''' empty through the appended "" and are trimmed.
    ''' </summary>
    Private Function int_ZASILKY_GetCiziCislo(ByVal IDPolozkaDokladu As Integer, Optional ByVal VyuzitVsechnyMoznosti As Boolean = False) As structure_CiziCislo

        int_ZASILKY_GetCiziCislo.CiziKod = ""
        int_ZASILKY_GetCiziCislo.CiziNazev = ""

        Dim rec As New ADODB.Recordset
        rec.Open("SELECT * from DOKLADY_Polozky WHERE ID=" & IDPolozkaDokladu, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

        If rec.EOF = False Then
            int_ZASILKY_GetCiziCislo.CiziKod = Trim(rec.Fields("Cizi_Kod").Value & "")
            int_ZASILKY_GetCiziCislo.CiziNazev = Trim(rec.Fields("Cizi_Nazev").Value & "")
        End If

        rec.Close()
        rec = Nothing

    End Function
    ''' <summary>
    ''' Shows the dialog modally. OK with OptNova gives Nova, OK with OptOtevrena gives Otevrena,
    ''' and any result other than OK gives Storno, which makes ZASILKY_Add return -1.
    ''' </summary>
    Private Function internal_ZASILKY_VolbaTypu(ByVal IDDodavatel As Integer) As TypVytvoreniZasilky

        Dim frm As New FrmZasilkaDodavateliPostup(IDDodavatel)
        Dim vysl As DialogResult = frm.ShowDialog
        If vysl = Windows.Forms.DialogResult.OK Then

            If frm.OptNova.Checked = True Then
                Return TypVytvoreniZasilky.Nova
            ElseIf frm.OptOtevrena.Checked = True Then
                Return TypVytvoreniZasilky.Otevrena
            End If

        Else
            Return TypVytvoreniZasilky.Storno
        End If


    End Function

#End Region


#Region "DOKLADY"
    ''' <summary>
    ''' Returns ID_TypDokladu of the document, -1 when no document has that ID, and -1 after
    ''' reporting through RaiseErr (localized prefix plus Err.Description) when the query fails.
    ''' </summary>
    Public ReadOnly Property DOKLADY_TypDokladu(ByVal cDokladID As Integer) As Integer
        Get

            Try

                Dim rec As New ADODB.Recordset


                rec.Open("SELECT     ID_TypDokladu from DOKLADY where ID=" & cDokladID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
                If rec.EOF = False Then
                    ' A null column goes through & "" and Val to 0, so a document without a type
                    ' returns 0, not -1.
                    DOKLADY_TypDokladu = Val(rec.Fields("ID_TypDokladu").Value & "")
                Else
                    DOKLADY_TypDokladu = -1
                End If

                rec.Close()
                rec = Nothing


            Catch

                NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:889#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
                Return -1


            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as DOKLADY_TypDokladu for ID_DruhDokladu: -1 for a missing document or after a
    ''' reported error, 0 for a null column.
    ''' </summary>
    Public ReadOnly Property DOKLADY_DruhDokladu(ByVal cDokladID As Integer) As Integer
        Get


            Try

                Dim rec As New ADODB.Recordset


                rec.Open("SELECT     ID_DruhDokladu from DOKLADY where ID=" & cDokladID, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockReadOnly)
                If rec.EOF = False Then
                    DOKLADY_DruhDokladu = Val(rec.Fields("ID_DruhDokladu").Value & "")
                Else
                    DOKLADY_DruhDokladu = -1
                End If

                rec.Close()
                rec = Nothing


            Catch

                NETCore.UserInterface.UI.RaiseErr(Translator.LocalizedStringByKey("<LS:890#>") & Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
                Return -1


            End Try

        End Get
    End Property

    ''' <summary>
    ''' Returns the trimmed Cislo_Dokladu; a missing document and a failed query both give an empty
    ''' string, so callers cannot tell them apart.
    ''' </summary>
    Public ReadOnly Property DOKLADY_Cislo(ByVal IDDoklad As Integer) As String
        Get
            Try
                Dim rec As New ADODB.Recordset
                rec.Open("SELECT * from DOKLADY WHERE ID=" & IDDoklad, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
                If rec.EOF = False Then
                    DOKLADY_Cislo = Trim(rec.Fields("Cislo_Dokladu").Value & "")
                Else
                    DOKLADY_Cislo = ""
                End If
                rec.Close()
                rec = Nothing
            Catch
                DOKLADY_Cislo = ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same as DOKLADY_Cislo but for the trimmed Cislo_Interni column.
    ''' </summary>
    Public ReadOnly Property DOKLADY_CisloInterni(ByVal IDDoklad As Integer) As String
        Get
            Try
                Dim rec As New ADODB.Recordset
                rec.Open("SELECT * from DOKLADY WHERE ID=" & IDDoklad, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
                If rec.EOF = False Then
                    DOKLADY_CisloInterni = Trim(rec.Fields("Cislo_Interni").Value & "")
                Else
                    DOKLADY_CisloInterni = ""
                End If
                rec.Close()
                rec = Nothing
            Catch
                DOKLADY_CisloInterni = ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' A missing document gives -1, but a failed query gives the main trading currency from
    ''' settings, so an error looks like a valid currency.
    ''' </summary>
    Public ReadOnly Property DOKLADY_Mena(ByVal IDDoklad As Integer) As Integer
        Get

            Try
                Dim rec As New ADODB.Recordset
                rec.Open("SELECT ID_Mena_Cizi from DOKLADY WHERE ID=" & IDDoklad, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

                If rec.EOF = False Then
                    DOKLADY_Mena = Val(rec.Fields("ID_Mena_Cizi").Value & "")
                Else
                    DOKLADY_Mena = -1
                End If
                rec.Close()
                rec = Nothing

            Catch

                DOKLADY_Mena = Core.Setting.SettingForMenaKurz.HlavniObchodniMena

            End Try
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the combo from scratch. ClearOnly leaves it empty and disabled. Otherwise a blank
    ''' item with value -1 comes first, then one item per document kind shown as "(Zkratka)-Nazev",
    ''' e.g. Zkratka "FV " and Nazev "Faktura" show as "(FV)-Faktura". The item whose value equals
    ''' Selected is selected; with the default -1 or an unknown value the blank item is selected.
    ''' </summary>
    Public Sub DOKLADY_GetSeznamDruhu(ByVal cBox As UltraComboEditor, Optional Selected As Integer = -1, Optional AddNullValue As Boolean = True, Optional ClearOnly As Boolean = False)

        cBox.Clear()
        cBox.Items.Clear()
        cBox.ResetText()
        cBox.Refresh()
        If ClearOnly = True Then cBox.Enabled = False : Exit Sub

        ' The blank item is added before the query, so it is always at index 0 and the fallback
        ' selection lands on it.
        cBox.Items.Add(-1, " ")

        Dim r As New ADODB.Recordset
        r.Open("SELECT * from DOKLADY_CIS_Druhy", CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
        Do While r.EOF = False

            cBox.Items.Add(r.Fields("ID").Value, "(" & Trim(r.Fields("Zkratka").Value & "") & ")-" & Trim(r.Fields("Nazev").Value & ""))

            r.MoveNext()
        Loop
        r.Close() : r = Nothing


        For i As Integer = 0 To cBox.Items.Count - 1
            If cBox.Items.Item(i).DataValue = Selected Then

                cBox.SelectedIndex = i

                ' Jumps past the fallback so the match found in the loop is not overwritten by
                ' index 0.
                GoTo konec
            End If
        Next

        Try
            cBox.SelectedIndex = 0

        Catch

        End Try
konec:
10:
        ' Because the blank item is always added in this path, the count is at least 1 here and
        ' the combo ends enabled.
        If cBox.Items.Count = 0 Then
            cBox.Enabled = False
        Else
            cBox.Enabled = True
        End If


    End Sub

#Region "Vazby"
    ''' <summary>
    ''' Looks for a link with exactly these four values and returns its ID, so adding the same link
    ''' twice gives one row. Direction matters: swapping the two documents and their kinds is looked
    ''' up as a different row. Otherwise a new row with empty Vazba_Text is filled and its ID
    ''' returned.
    ''' </summary>
    Public Function DOKLADY_VazbaAdd(ByVal IDDoklad_1 As Integer, ByVal IDDruhDokladu1 As enums_DokladyDruhy, ByVal IDDoklad_2 As Integer, ByVal IDDruhDokladu2 As enums_DokladyDruhy) As Integer

        Dim rec As New ADODB.Recordset
        rec.Open("SELECT * from DOKLADY_Vazby WHERE      ID_Doklad=" & IDDoklad_1 & " AND            ID_Doklad_Druh=" & IDDruhDokladu1 & " AND            ID_Vazba=" & IDDoklad_2 & " AND            ID_Vazba_Typ=" & IDDruhDokladu2, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)

        If Not rec.EOF Then
            DOKLADY_VazbaAdd = rec.Fields("ID").Value
        Else
            rec.Close()
            rec.Open("SELECT * from DOKLADY_Vazby WHERE      ID=" & NewID("DOKLADY_Vazby"), CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
            rec.Fields("ID_Doklad").Value = IDDoklad_1
            rec.Fields("ID_Doklad_Druh").Value = IDDruhDokladu1

            rec.Fields("ID_Vazba").Value = IDDoklad_2
            rec.Fields("ID_Vazba_Typ").Value = IDDruhDokladu2

            rec.Fields("Vazba_Text").Value = ""

            rec.Update()
            DOKLADY_VazbaAdd = rec.Fields("ID").Value

        End If
        rec.Close()
        rec = Nothing


    End Function

    ''' <summary>
    ''' Deletes only rows that match all four values in this direction, the same way
    ''' DOKLADY_VazbaAdd stores them; a link stored with the documents swapped stays.
    ''' </summary>
    Public Sub DOKLADY_VazbaDelete(ByVal IDDoklad_1 As Integer, ByVal IDDruhDokladu1 As enums_DokladyDruhy, ByVal IDDoklad_2 As Integer, ByVal IDDruhDokladu2 As enums_DokladyDruhy)
        Dim rec As New ADODB.Recordset
        rec.Open("DELETE DOKLADY_Vazby WHERE      ID_Doklad=" & IDDoklad_1 & " AND            ID_Doklad_Druh=" & IDDruhDokladu1 & " AND            ID_Vazba=" & IDDoklad_2 & " AND            ID_Vazba_Typ=" & IDDruhDokladu2, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
        rec = Nothing
    End Sub

    ''' <summary>
    ''' Deletes a single link by its own row ID, as returned by DOKLADY_VazbaAdd.
    ''' </summary>
    Public Sub DOKLADY_VazbaDelete(ByVal IDVazba As Integer)

        Dim rec As New ADODB.Recordset
        rec.Open("DELETE DOKLADY_Vazby WHERE      ID=" & IDVazba, CurrentConnection.mdCurrent.ADO, adOpenDynamic, adLockOptimistic)
        rec = Nothing
    End Sub
#End Region

#Region "Načítání seznamů dokladů"


    ''' <summary>
    ''' Lists only payment methods flagged for the customer's payment form (cash or transfer) and
    ''' selects the one whose ID equals ID. Unlike the ADO methods above it reads through a
    ''' SqlCommand on Database.Connection.
    ''' </summary>
    Public Sub DOKLADY_SEZNAM_ZpusobPlatby(cBox As UltraComboEditor,
                                  Optional ID As Integer = 1,
                                  Optional FormaUhradyZakaznika As FormyUhrady = FormyUhrady.Uhrada_Hotove)

        cBox.Items.Clear()

        Dim cmd As New Data.SqlClient.SqlCommand

        Dim DR As SqlClient.SqlDataReader = Nothing

        Try

            Select Case FormaUhradyZakaznika

                Case FormyUhrady.Uhrada_Hotove

                    cmd.CommandText = "SELECT * from DOKLADY_CIS_FormyUhrady where Support_Hotove=1 "


                Case FormyUhrady.Uhrada_Prevodem

                    cmd.CommandText = "SELECT * from DOKLADY_CIS_FormyUhrady where Support_Prevodem=1  "

            End Select

            cmd.Connection = Database.Connection

            DR = cmd.ExecuteReader

            Do While DR.Read = True
                ' Items are added as the reader returns them, so if reading fails part way the
                ' list keeps the rows read so far.
                cBox.Items.Add(DR("ID"), Trim(DR("FormaUhrady") & ""))
            Loop

            For i As Integer = 0 To cBox.Items.Count - 1

                ' When no item has the requested ID, the first item is selected; with an empty
                ' list that assignment throws and ends in the Catch block.
                If cBox.Items.Item(i).DataValue = ID Then
                    cBox.SelectedIndex = i
                    ' Leaving from inside Try still runs Finally, so the reader and command are
                    ' closed on this path too.
                    Exit Sub
                End If

            Next

            cBox.SelectedIndex = 0

        Catch ex As Exception

            ' For the Events interface the error becomes an event, otherwise it is shown
            ' as a message box. In both cases the list stays as far as it was filled.
            If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then

                Core.NETCore.EventsPrivate.UI.UIPrivate.AddEvent(NETCore.EventsPrivate.Enums.PrivateEvent._textinfo,
                                                                     "Chyba v : " & GetCurrentMethod.ToString & " " & ex.ToString)

            Else

                MsgBox("Chyba v : " & GetCurrentMethod.ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)

            End If

        Finally

            ' Runs on every path, including the early exit and errors; DR is still Nothing if
            ' ExecuteReader was never reached.
            Close(DR, cmd)

        End Try

    End Sub

#End Region

#End Region

End Class
