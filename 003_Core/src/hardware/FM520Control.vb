' Drives a fiscal module over a serial port and keeps its last shift and closure dates per
' computer in the FISKALNIMODUL_Data table. Each operation hands a module code and a data frame to
' SendDataToPrinter, which builds a DLE STX code length data CRC DLE ETX packet, writes it, and
' spins until serport_DataReceived stores the reply status or DataTimer_Elapsed flags a timeout.
' Those two handlers and the sender share ModuleResponse, TimerElapsed and iOdpovedModulu, so one
' instance must run one send at a time. Receipt printing loads a design, expands its variables,
' splits the text on <LF> tags and sends the pieces as successive frames, stopping at the first
' status other than OK.
Imports System.IO.Ports
Imports Core.NETCore
Imports Core.Printing.FiskalniModuly

Namespace hardware
	Public Class FM520Control

#Region "Enumy a dalsi struktury tridy"

		''' <summary>
		''' Result of Open and Close; the numeric values are what callers see if they convert the
		''' result to a number.
		''' </summary>
		Public Enum StavPortu
			Pripojeno = 1
			Odpojeno = 0
		End Enum

		''' <summary>
		''' Function codes written as the third byte of every packet. ZahlaviParagonu carries the
		''' receipt header, item and VAT lines alike, and SouhrneUdajeParagonu carries both the
		''' summary text frame and the binary totals frame.
		''' </summary>
		Public Enum KodyModulu
			OtevreniSmeny = 48
			ZahlaviParagonu = 49
			SouhrneUdajeParagonu = 50
			ZapatiParagonuvTextoveForme = 51
			NeplatnyParagon = 56
			ZadostoOtevreniZasuvky = 57
			DenniUzaverka = 58
			VypisCelkovychSouctuOdDo = 59
			MesicniUzaverka = 61
			PosunaOdstihnutiPapiruvTiskarne = 62
			InicializaceModulu = 63
			NastaveniSazebDPH = 80
			KontrolaDennichSum = 81
			KontrolaMesicnichSum = 82
			VolnyText = 83
			KopiePosledniDenniUzaverky = 84
			KopiePosledniMesicniUzaverky = 85

		End Enum

		''' <summary>
		''' Framing bytes: a packet starts with DLE STX and ends with DLE ETX, which is why a data
		''' byte or length equal to DLE (16) has to be sent twice.
		''' </summary>
		Public Enum KodySeriovehoPortu
			DLE = 16
			STX = 2
			ETX = 3
		End Enum

		''' <summary>
		''' Values from 0x11 to 0xFF are status bytes read from the module's reply; OK is 0xAA and
		''' is the only value the print sequences treat as success. The last five values are
		''' produced by this class for local failures, and 999 can only come from here because the
		''' reply status is a single byte.
		''' </summary>
		Public Enum NavratovyStav
			PaperOut = &H11
			TiskarnaOffline = &H22
			ChybaTiskarny = &H33
			TiskarnaNepotvrdilaPrevzetiZnaku = &H35
			MatematickaChyba = &H44
			ChybaPrenosu = &H55
			NespravneDatum = &H66
			NeuzavrenyMesic = &H77
			ChybaCRC = &H88
			ChybnaDelkaZpravy = &H99
			OK = &HAA
			NeotevrenaSmena = &HBB
			VadnaFiskalniPamet = &HCC
			SmenaJeJizOtevrena = &HDD
			PrekrocenyTimeOutTiskarny = &HEE
			ResetZpusobenyChybou = &HFD
			NezdvojeneDLE = &HFE
			NespravnePoradiDatovychRamcu = &HFF
			'Chyby prace a ovladani
			NepodariloSeOdeslatPaket = 1
			ModulNeodpovedelVCasovemIntervalu = &H21
			NelzeOtevritSeriovyPort = 10
			ChybaGenerovaniNavrhu = &HC
			ChybaPriPokusuOdstihnoutPapir = 999
		End Enum

		''' <summary>
		''' One amount split for the module: CelaCastka is the whole part right-aligned to 7
		''' characters, Halire two digits, and CastkaInteger the amount in hundredths.
		''' </summary>
		Public Structure Castka
			Public CelaCastka As String
			Public Halire As String
			Public CastkaInteger As Integer
		End Structure

		''' <summary>
		''' DecodeCol holds the bytes as sent, with every DLE doubled; DecodeColbezZdvojeni holds
		''' the same bytes undoubled for the length and checksum; Zdvojeni is the number of extra
		''' DLE bytes, so DecodeCol.Count minus Zdvojeni equals DecodeColbezZdvojeni.Count.
		''' </summary>
		Public Structure DecodeStringResult
			Dim DecodeCol As Collection
			Dim DecodeColbezZdvojeni As Collection
			Dim Zdvojeni As Integer
		End Structure


		''' <summary>
		''' The field order here is the order SouhrneUdajeParagonu2Ramec writes the seven amounts
		''' into the totals frame, so reordering fields changes the packet.
		''' </summary>
		Public Structure SouhrneUdajeParagonu2RamecData
			Dim CelkovaSumaMinusovehoObratuSDPH As Double
			Dim CelkovaSumaPlusovehoObratuSDPH As Double
			Dim CelkovaSumaObratuVeSkupinaDPHOsvobozena As Double
			Dim CelkovaSumaObratuVeSkupinaDPHSnizena As Double
			Dim CelkovaSumaObratuVeSkupinaDPHZvysena As Double
			Dim SumaDPHSnizena As Double
			Dim SumaDPHZvysena As Double
		End Structure

#End Region

#Region "Vlastnosti"
		''' <summary>
		''' Created and configured in the constructor; WithEvents wires its DataReceived and
		''' ErrorReceived events to the handlers at the end of the class.
		''' </summary>
		Private WithEvents serport As System.IO.Ports.SerialPort
		''' <summary>
		''' Cleared before each send and set by serport_DataReceived once a full reply has been
		''' read; the send loop waits on it.
		''' </summary>
		Private ModuleResponse As Boolean = False
		Public Event DataReceived(ByVal data As String)

		''' <summary>
		''' Holds the status byte of the latest reply, written from the serial port's event thread
		''' and read by the sender after ModuleResponse turns true.
		''' </summary>
		Private iOdpovedModulu As NavratovyStav

		''' <summary>
		''' Reply timeout in milliseconds, copied into DataTimer.Interval before each write.
		''' </summary>
		Private TimeOutInterval As Integer
		''' <summary>
		''' Cleared before each send and set by DataTimer_Elapsed; the send loop gives up as soon as
		''' it sees it true.
		''' </summary>
		Private TimerElapsed As Boolean = False

		'posledni smena a uzaverky
		Public Shared Property AktualniSmena(ComputerName As String) As System.DateTime
			Get
				' ISNULL turns a stored NULL into the 1900 sentinel, so callers get the same value
				' for a missing date as for a missing row.
				Dim command As New SqlClient.SqlCommand("SELECT isnull(DatumPosledniSmeny,'01.01.1900 00:00:00') as DatumPosledniSmeny FROM FISKALNIMODUL_Data WHERE ComputerName=@ComputerName ", Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
				Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

				' Only the first matching row is read; with no row for this computer the 1900
				' sentinel is returned instead of raising.
				If reader.Read Then
					AktualniSmena = reader("DatumPosledniSmeny")
				Else
					AktualniSmena = New Date(1900, 1, 1, 0, 0, 0)
				End If
				' Closes both the reader and its command so the shared connection can run the next
				' query.
				Database.Close(reader, command)
			End Get
			Set(ByVal value As System.DateTime)
				Dim datum As System.DateTime
				' DateTime has no null, so Nothing means DateTime.MinValue here; that value is
				' stored as the 1900 sentinel instead.
				If value = Nothing Then
					datum = New System.DateTime(1900, 1, 1)
				Else
					datum = value
				End If

				'zkontrolovat jestli uz polozka  existuje pokud ano tak update pokud ne tak insert
				Dim command As New SqlClient.SqlCommand("SELECT ID  FROM FISKALNIMODUL_Data WHERE ComputerName=@ComputerName ", Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
				Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

				' Upsert per computer: a row found by ComputerName is updated by its ID, otherwise
				' a new row is inserted with only this date and the computer name.
				If reader.Read Then
					' The ID comes from the row just read, so only the first row for this computer
					' is updated if there are several.
					Dim updatecommand As New SqlClient.SqlCommand("UPDATE FISKALNIMODUL_Data SET DatumPosledniSmeny=" & Database.cSQLDat(datum) & " WHERE ID=" & reader("ID") & " ", Core.NETCore.Database.Connection)
					updatecommand.ExecuteNonQuery()
					Database.Close(updatecommand)
				Else
					' The insert fills only DatumPosledniSmeny, leaving the closure columns NULL,
					' which the getters then report as the 1900 sentinel.
					Dim insertcommand As New SqlClient.SqlCommand("INSERT INTO    FISKALNIMODUL_Data            (           DatumPosledniSmeny,            ComputerName            ) SELECT                      " & Database.cSQLDat(datum) & ",            @ComputerName ", Core.NETCore.Database.Connection)
					insertcommand.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
					insertcommand.ExecuteNonQuery()
					Database.Close(insertcommand)
				End If

				'zavrit recordset a command
				Database.Close(reader, command)
			End Set
		End Property

		''' <summary>
		''' Same upsert pattern as AktualniSmena for the daily closure date; unlike that setter, the
		''' value is written without mapping Nothing to the 1900 sentinel.
		''' </summary>
		Public Shared Property PosledniDenniUzaverka(ComputerName As String) As System.DateTime
			Get
				Dim command As New SqlClient.SqlCommand("SELECT isnull(DatumPosledniDenniUzaverky,'01.01.1900 00:00:00') as DatumPosledniDenniUzaverky FROM FISKALNIMODUL_Data WHERE ComputerName=@ComputerName ", Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
				Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

				If reader.Read Then
					PosledniDenniUzaverka = reader("DatumPosledniDenniUzaverky")
				Else
					PosledniDenniUzaverka = New Date(1900, 1, 1, 0, 0, 0)
				End If
				Database.Close(reader, command)
			End Get
			Set(ByVal value As System.DateTime)
				'zkontrolovat jestli uz polozka  existuje pokud ano tak update pokud ne tak insert
				Dim command As New SqlClient.SqlCommand("SELECT ID  FROM FISKALNIMODUL_Data WHERE ComputerName=@ComputerName ", Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
				Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

				If reader.Read Then
					' Updates only the daily closure column, leaving the shift and monthly dates
					' of the row as they are.
					Dim updatecommand As New SqlClient.SqlCommand("UPDATE FISKALNIMODUL_Data SET DatumPosledniDenniUzaverky=" & Database.cSQLDat(value) & " WHERE ID=" & reader("ID") & " ", Core.NETCore.Database.Connection)
					updatecommand.ExecuteNonQuery()
					Database.Close(updatecommand)
				Else
					Dim insertcommand As New SqlClient.SqlCommand("INSERT INTO    FISKALNIMODUL_Data            (           DatumPosledniDenniUzaverky,            ComputerName            ) SELECT                      " & Database.cSQLDat(value) & ",            @ComputerName ", Core.NETCore.Database.Connection)
					insertcommand.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
					insertcommand.ExecuteNonQuery()
					Database.Close(insertcommand)
				End If

				'zavrit recordset a command
				Database.Close(reader, command)
			End Set
		End Property

		''' <summary>
		''' Same read and upsert pattern for the monthly closure date, again without mapping Nothing
		''' to the 1900 sentinel.
		''' </summary>
		Public Shared Property PosledniMesicniUzaverka(ComputerName As String) As System.DateTime
			Get
				Dim command As New SqlClient.SqlCommand("SELECT isnull(DatumPosledniMesicniUzaverky,'01.01.1900 00:00:00') as DatumPosledniMesicniUzaverky FROM FISKALNIMODUL_Data WHERE ComputerName=@ComputerName ", Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
				Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

				If reader.Read Then
					PosledniMesicniUzaverka = reader("DatumPosledniMesicniUzaverky")
				Else
					PosledniMesicniUzaverka = New Date(1900, 1, 1, 0, 0, 0)
				End If
				Database.Close(reader, command)
			End Get
			Set(ByVal value As System.DateTime)
				'zkontrolovat jestli uz polozka  existuje pokud ano tak update pokud ne tak insert
				Dim command As New SqlClient.SqlCommand("SELECT ID  FROM FISKALNIMODUL_Data WHERE ComputerName=@ComputerName ", Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
				Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

				If reader.Read Then
					' Updates only the monthly closure column of the first row found for this
					' computer.
					Dim updatecommand As New SqlClient.SqlCommand("UPDATE FISKALNIMODUL_Data SET DatumPosledniMesicniUzaverky=" & Database.cSQLDat(value) & " WHERE ID=" & reader("ID") & " ", Core.NETCore.Database.Connection)
					updatecommand.ExecuteNonQuery()
					Database.Close(updatecommand)
				Else
					Dim insertcommand As New SqlClient.SqlCommand("INSERT INTO    FISKALNIMODUL_Data            (           DatumPosledniMesicniUzaverky,            ComputerName            ) SELECT                      " & Database.cSQLDat(value) & ",            @ComputerName ", Core.NETCore.Database.Connection)
					insertcommand.Parameters.AddWithValue("@ComputerName", If(ComputerName, ""))
					insertcommand.ExecuteNonQuery()
					Database.Close(insertcommand)
				End If

				'zavrit recordset a command
				Database.Close(reader, command)
			End Set
		End Property

		''' <summary>
		''' Maps a status to the Czech message shown to the user; both timeout statuses give the
		''' same text, and any value not listed falls to the generic message.
		''' </summary>
		Public Shared Function GetErrorString(ByVal err As NavratovyStav) As String
			Select Case err
				Case NavratovyStav.PaperOut
					Return "Tiskárna vrátila chybu Paper OUT. Zkontrolujte jeli tiskárna ONLine a jeli v tiskárně papír!"
				Case NavratovyStav.TiskarnaOffline
					Return "Tiskárna vrátila chybu Offline. Zkontrolujte zdali je tiskárna ONLine a jeli v tiskárně papír!"
				Case NavratovyStav.ChybaTiskarny
					Return "Tiskárna vrátila obecnou chybu. Zkontrolujte zdali je tiskárna ONLine a jeli v tiskárně papír!"
				Case NavratovyStav.TiskarnaNepotvrdilaPrevzetiZnaku
					Return "Tiskárna nepotvrdila převzetí znaků. Zkontrolujte zdali je tiskárna ONLine a jeli v tiskárně papír!"
				Case NavratovyStav.MatematickaChyba
					Return "Chyba matematiky. Nesouhlasí součty GT2, GT3"
				Case NavratovyStav.ChybaPrenosu
					Return "Fiskální modul ohlásil chybu přenosu dat!"
				Case NavratovyStav.NespravneDatum
					Return "Fiskální modul vrátil chybu nesprávné datum. Zkontrolujte správnost požadovaného data!"
				Case NavratovyStav.NeuzavrenyMesic
					Return "Fiskální modul vrátil chybu neuzavřený měsíc. Proveďte měsiční uzávěrku"
				Case NavratovyStav.ChybaCRC
					Return "Fiskální modul vrátil chybu kontolního součtu. Kontaktujte dodavatele systému!"
				Case NavratovyStav.ChybnaDelkaZpravy
					Return "Fiskální modul vrátil chybu označující špatnou délku datového paketu. Kontaktujte dodavatele systému!"
				Case NavratovyStav.OK
					Return "Fiskální modul přijal data v pořádku."
				Case NavratovyStav.NeotevrenaSmena
					Return "Fiskální modul vrátil chybu neotevřená pracovní směna. Otevřte nejdříve pracovní směnu."
				Case NavratovyStav.VadnaFiskalniPamet
					Return "Chyba : Vadná fiskální pamět. Kontaktuje dodavatele fiskálního modulu."
				Case NavratovyStav.SmenaJeJizOtevrena
					Return "Tato pracovní směna je již otevřena."
				Case NavratovyStav.PrekrocenyTimeOutTiskarny
					Return "Fiskální modul vrátil chybu o překročení timeoutu. Nastavte prosím větší hodnotu timeout v nastavení fiskálního modulu!"
				Case NavratovyStav.ResetZpusobenyChybou
					Return "Fiskální modul vrátil chybu způsobenou resetem modulu!"
				Case NavratovyStav.NezdvojeneDLE
					Return "Fiskální modul vrátil chybu Nezdvojené DLE. Kontakujte dodavatele systému!"
				Case NavratovyStav.NespravnePoradiDatovychRamcu
					Return "Fiskální modul vrátil chybu o nesprávném pořadí datových rámců. Proveďte init systému a akci opakujte."
				Case NavratovyStav.NepodariloSeOdeslatPaket
					Return "Na fiskální modul se nepodařilo odeslat datový paket. Proveďte init systém a akci opakujte."
				' ModulNeodpovedelVCasovemIntervalu is the local timeout from the send loop, yet
				' it shares the wording of the module-reported timeout above.
				Case NavratovyStav.ModulNeodpovedelVCasovemIntervalu
					Return "Fiskální modul vrátil chybu o překročení timeoutu. Nastavte prosím větší hodnotu timeout v nastavení fiskálního modulu!"
				Case NavratovyStav.NelzeOtevritSeriovyPort
					Return "Nelze otevřít seriový port. Zkontrolujte zda není používán a proveďte kontrolu nastavení fiskálního modulu!"
				Case NavratovyStav.ChybaGenerovaniNavrhu
					Return "Nastala chyba při generování grafického návrhu. Zkontrolujte nastavení fiskálního modulu"
				Case NavratovyStav.ChybaPriPokusuOdstihnoutPapir
					Return "Nastala chyba při pokusu o posunutí a odstřih papíru. Paragon byl zapsán v pořádku. Zkontrolujte nastavení posunu."
				' Reached for any status byte the module sends that is not a member of
				' NavratovyStav.
				Case Else
					Return "Fiskální modul vrátil nespecifikovanou chybu. Kontakujte dodavatele systému!"
			End Select
		End Function

		Public Event ErrorGenerated(ByVal err As NavratovyStav)

		''' <summary>
		''' Plain wrapper over iOdpovedModulu; serport_DataReceived writes it and SendDataToPrinter
		''' returns it.
		''' </summary>
		Public Property OdpovedModulu() As NavratovyStav
			Get
				Return iOdpovedModulu
			End Get
			Set(ByVal value As NavratovyStav)
				iOdpovedModulu = value
			End Set
		End Property

		''' <summary>
		''' Delegates to the serial port; it reads false after a failed constructor open, because
		''' the constructor swallows the exception.
		''' </summary>
		Public ReadOnly Property IsOpen As Boolean
			Get
				Return Me.serport.IsOpen
			End Get
		End Property

		''' <summary>
		''' System.Timers.Timer raises Elapsed on a thread-pool thread, so it can end the send loop
		''' while that loop holds the calling thread.
		''' </summary>
		Private WithEvents DataTimer As New Timers.Timer
#End Region

#Region "Funkce"


		''' <summary>
		''' Configures and opens the port, then sends a test frame; any exception is swallowed, so a
		''' usable object does not mean an open port and callers should check IsOpen.
		''' </summary>
		Public Sub New(ByVal ComPort As String, ByVal BaudRate As Integer, ByVal DataBits As Integer, ByVal StopBits As Integer, ByVal parity As Integer, ByVal Handshake As Integer, ByVal TimeOutInterval As Integer)
			Try

				'inicializace serioveho portu
				Me.serport = New System.IO.Ports.SerialPort
				Me.serport.PortName = ComPort
				Me.serport.BaudRate = BaudRate
				Me.serport.DataBits = DataBits
				' StopBits, Parity and Handshake arrive as integers and are converted to the
				' SerialPort enums, so the values must match those enum members or the setter
				' throws and the rest of the set-up is skipped.
				Me.serport.StopBits = StopBits
				Me.serport.Parity = parity
				Me.serport.Handshake = Handshake
				Me.TimeOutInterval = TimeOutInterval

				' The port must be open before the test frame, otherwise the write throws inside
				' SendDataToPrinter and returns a status.
				Me.serport.Open()

				' The returned status is discarded; this call only makes the module answer once at
				' start-up.
				Me.TestKomunikace()

			Catch
			End Try
		End Sub

		''' <summary>
		''' Otevreni komunikace s fiskalnim modulem
		''' </summary>
		Public Function Open() As StavPortu
			' Returns Odpojeno whenever SerialPort.Open throws, which includes calling it on a
			' port that is already open, such as one opened by the constructor.
			Try
				Me.serport.Open()
				If Me.serport.IsOpen Then
					Return StavPortu.Pripojeno
				Else
					Return StavPortu.Odpojeno
				End If

			Catch
				Return StavPortu.Odpojeno
			End Try


		End Function

		''' <summary>
		''' Zavreni komunikace s fiskalnm modulem
		''' </summary>
		Public Function Close() As StavPortu
			' Returns Pripojeno if Close throws, so the caller assumes the port is still in use.
			Try
				Me.serport.Close()
				If Me.serport.IsOpen Then
					Return StavPortu.Pripojeno
				Else
					Return StavPortu.Odpojeno
				End If

			Catch
				Return StavPortu.Pripojeno
			End Try


		End Function

		''' <summary>
		''' Prevod charu do hex
		''' </summary>
		Private Function CharToHex(ByVal input As Char) As String
			' Formats a character's code as a VB hex literal, e.g. "A" gives "&h41".
			Return "&h" & Hex(Asc(input))
		End Function

		''' <summary>
		''' Prevod cisla do hex
		''' </summary>
		Private Function DecToHex(ByVal input As Integer) As String
			' Produces text such as "&h10" for 16; the send routines assign this text to Byte
			' elements and VB parses the &h prefix, so a value above 255 ("&h100") throws an
			' overflow.
			Return "&h" & Hex(input)
		End Function


		''' <summary>
		''' The integer's decimal digits are read as hex digits: an input of 41 becomes "&amp;h41",
		''' i.e. character 65.
		''' </summary>
		Private Function HexToChar(ByVal input As Integer) As Char
			Return Chr("&h" & input)
		End Function

		Private Function HexToAscii(ByVal input As Integer) As Integer
			' Same reading as HexToChar but returns the code, so 41 gives 65.
			Return Asc(Chr("&h" & input))
		End Function

		''' <summary>
		''' Prevod char do binaru
		''' </summary>
		Private Function AsciiToBinary(ByVal input As Char) As String
			' Eight-digit binary text of the character code, e.g. "A" gives "01000001".
			Return Convert.ToString((Asc(input)), 2).PadLeft(8, "0")
		End Function

		''' <summary>
		''' Funkce pro vypocet CRC
		''' </summary>
		''' <param name="input"></param>
		''' <returns></returns>
		''' <remarks></remarks>
		Private Function CalculateCRC(ByVal input As Collection) As String
			' The checksum is the low byte of the plain sum of the undoubled data bytes, returned
			' as "&h" text that the caller assigns to a Byte.
			Dim sum As Integer = 0
			Dim temp As String
			' Items may be Integers or numeric strings (from Posunout); CInt converts both.
			For i = 1 To input.Count

				sum = sum + CInt(input.Item(i))
			Next

			' XOR with 0x100 makes sums under 256 three hex digits long, so the last two digits
			' are always the low byte: sum 13 gives 269 = "10D", trimmed to "0D"; sum 600 = 0x258
			' gives 0x358 = "358", trimmed to "58".
			temp = Hex(sum Xor &H100)

			' Mid from Length-1 with length 2 keeps the last two hex digits; a result of two
			' digits or fewer already is the low byte.
			If temp.Length > 2 Then
				Return "&h" & Mid(temp, temp.Length - 1, 2)
			Else
				Return "&h" & temp
			End If

		End Function

		''' <summary>
		''' Funkce pro odeslani dat na take pokud je potreba vratit zpravu
		''' </summary>
		Private Function SendDataToPrinter(ByVal Kod As KodyModulu, ByVal DatovyRamec As String) As NavratovyStav
			' Both flags must be reset before the timer starts, or a stale true from the previous
			' call would end the wait at once.
			Me.ModuleResponse = False
			Me.TimerElapsed = False


			Try
				' Tags such as <LF> are resolved and DLE bytes doubled here; the packet below is
				' built from the doubled list, while length and CRC use the undoubled one.
				Dim dec As DecodeStringResult = DecodeString(DatovyRamec)

				'priprava paketu
				Dim buff((7 + dec.DecodeCol.Count - 1)) As Byte

				'rucne vytvorene bajty
				buff(0) = KodySeriovehoPortu.DLE 'DLE
				' Layout is DLE, STX, code, length, data, CRC, DLE, ETX, so the array starts at 7
				' plus the data count; e.g. TestKomunikace sends 10 02 53 01 0D 0D 10 03.
				buff(1) = KodySeriovehoPortu.STX 'STX
				buff(2) = Kod 'KOD MODULU

				Dim hexdelka As String
				Dim zdvojenidle As Integer = 0

				' The length byte counts logical data bytes, i.e. without the extra DLEs; more
				' than 255 overflows the Byte and ends in NepodariloSeOdeslatPaket.
				hexdelka = DecToHex(dec.DecodeCol.Count - dec.Zdvojeni)

				' A length of exactly 16 equals DLE, so it is followed by a second 0x10 and every
				' data byte moves one position right.
				If hexdelka <> "&h10" Then
					buff(3) = hexdelka 'DELKA DATOVEHO RAMCE

				Else
					' ReDim Preserve with the old Length as the new upper bound grows the array by
					' exactly one element.
					ReDim Preserve buff(buff.Length)        ' Increase the size of yourArray by 1 byte

					buff(3) = hexdelka 'DELKA DATOVEHO RAMCE
					buff(4) = &H10
					zdvojenidle = 1
				End If

				'jednotilvy prvky datoveho ramce
				For i = 1 To dec.DecodeCol.Count
					' Data starts at index 4, or 5 when the length byte was doubled; each "&h"
					' string is parsed back into a Byte on assignment.
					buff(3 + zdvojenidle + i) = DecToHex(dec.DecodeCol.Item(i))
				Next


				Dim worddelka As Integer = buff.Length - 3
				' CRC, closing DLE and ETX are placed relative to the end, so their positions stay
				' right after the array has grown.
				buff(worddelka) = CalculateCRC(dec.DecodeColbezZdvojeni) 'Vypocet kontrolniho souctu

				Dim dledelka As Integer = buff.Length - 2
				buff(dledelka) = &H10 'koncove DLE

				Dim endsting As Integer = buff.Length - 1
				buff(endsting) = &H3 'USED TO SEPARATE SEQUENTIAL MESSAGES
				' The timer starts before the write so the timeout also covers a write that
				' blocks; an interval of zero or less makes the timer throw, which the outer Catch
				' reports as NepodariloSeOdeslatPaket.
				DataTimer.Interval = Me.TimeOutInterval
				DataTimer.Start()

				Try

					' A write failure returns at once, before the wait loop, with
					' NelzeOtevritSeriovyPort.
					Me.serport.Write(buff, 0, buff.Length)

				Catch ex As Exception
					Return NavratovyStav.NelzeOtevritSeriovyPort
				End Try


				' Busy wait on the calling thread; it ends only when serport_DataReceived sets
				' ModuleResponse or DataTimer_Elapsed sets TimerElapsed, both on other threads.
				Do Until Me.ModuleResponse = True
					If Me.TimerElapsed = True Then
						Return NavratovyStav.ModulNeodpovedelVCasovemIntervalu
					End If
				Loop

				' Stopped on success so a late Elapsed does not set TimerElapsed before the next
				' call resets it.
				Me.DataTimer.Stop()
				Return Me.OdpovedModulu
			Catch
				' Any other exception, such as a byte overflow while building the packet, is
				' reported as a failed send.
				Return NavratovyStav.NepodariloSeOdeslatPaket
			End Try

		End Function

		''' <summary>
		''' Funkce pro odeslani dat na take pokud je potreba vratit zpravu - overload pro vice radku
		''' </summary>
		Private Function SendDataToPrinter(ByVal Kod As KodyModulu, ByVal DatovyRamecCol As Collection) As NavratovyStav
			' In this overload the items are sent as given, with a data byte equal to DLE doubled,
			' and the CRC is taken over the same collection.
			Me.ModuleResponse = False
			' Same handshake as the string overload: the flags are cleared before the timer
			' starts.
			Me.TimerElapsed = False

			Try
				'priprava paketu
				Dim buff((7 + DatovyRamecCol.Count - 1)) As Byte

				'rucne vytvorene bajty
				buff(0) = KodySeriovehoPortu.DLE 'DLE
				buff(1) = KodySeriovehoPortu.STX 'STX
				' Same packet layout as the string overload, but the data comes straight from the
				' caller's collection instead of DecodeString.
				buff(2) = Kod 'KOD MODULU

				Dim hexdelka As String
				Dim zdvojenidle As Integer = 0


				' The length is the item count, before DLE doubling.
				hexdelka = DecToHex(DatovyRamecCol.Count)

				' A count of 16 is doubled in the same way as in the string overload.
				If hexdelka <> "&h10" Then
					buff(3) = hexdelka 'DELKA DATOVEHO RAMCE

				Else
					ReDim Preserve buff(buff.Length)        ' Increase the size of yourArray by 1 byte

					buff(3) = hexdelka 'DELKA DATOVEHO RAMCE
					buff(4) = &H10
					zdvojenidle = 1
				End If

				'jednotilvy prvky datoveho ramce
				For i = 1 To DatovyRamecCol.Count
					' Each item goes through DecToHex, which takes an Integer, so string items
					' such as Posunout's control characters must be numeric text; otherwise the
					' conversion throws and the call returns NepodariloSeOdeslatPaket.
					buff(3 + zdvojenidle + i) = DecToHex(DatovyRamecCol.Item(i))
					' On a DLE byte the array grows by one and zdvojenidle rises, which both
					' writes the second DLE and shifts every later item by one.
					If buff(3 + zdvojenidle + i) = KodySeriovehoPortu.DLE Then
						ReDim Preserve buff(buff.Length)
						zdvojenidle += 1
						buff(3 + zdvojenidle + i) = KodySeriovehoPortu.DLE
					End If
				Next

				Dim worddelka As Integer = buff.Length - 3
				' With the CRC taken over the caller's items, e.g. Posunout(5, 1, "27", …) sends
				' 10 02 3E 02 05 1B 20 10 03, where 0x20 is 5 + 27.
				buff(worddelka) = CalculateCRC(DatovyRamecCol) 'Vypocet kontrolniho souctu

				Dim dledelka As Integer = buff.Length - 2
				buff(dledelka) = &H10 'koncove DLE

				Dim endsting As Integer = buff.Length - 1
				buff(endsting) = &H3 'USED TO SEPARATE SEQUENTIAL MESSAGES
				DataTimer.Interval = Me.TimeOutInterval
				DataTimer.Start()

				Try
					Me.serport.Write(buff, 0, buff.Length)
				Catch ex As Exception

					' In this overload a write failure is reported as a timeout, not as
					' NelzeOtevritSeriovyPort.
					Return NavratovyStav.ModulNeodpovedelVCasovemIntervalu

				End Try

				' Same wait as the string overload: reply flag or timer flag, whichever comes
				' first.
				Do Until ModuleResponse = True
					If Me.TimerElapsed = True Then
						Return NavratovyStav.ModulNeodpovedelVCasovemIntervalu
					End If
				Loop
				Me.DataTimer.Stop()

				Return Me.OdpovedModulu
			Catch
				Return NavratovyStav.NepodariloSeOdeslatPaket
			End Try
		End Function

		''' <summary>
		''' Funkce pro dekodovani stringu a vrazeni ovlaadcich kodu do collection
		''' </summary>
		Private Function DecodeString(ByVal dataframe As String) As DecodeStringResult
			' Turns frame text into byte values: recognised tags of 4 or 6 characters become one
			' control byte, every other character becomes its Asc code, and a literal DLE
			' character is doubled only in the sent list.
			Dim Dec As Collection = New Collection
			Dim decollBezZdvojeni As Collection = New Collection() 'kontrolni soucet se nepocita se zdvojeni
			Dim result As DecodeStringResult
			Dim zdvojenidle As Integer = 0
			Dim temp As Integer

			' The loop counter is moved past a matched tag inside the body; VB For loops honour
			' that change, so the tag's other characters are not read again.
			For i = 1 To dataframe.Length

				'podminka pro kontrolu ovladaciho kodu
				If Mid(dataframe, i, 1) = "<" And Mid(dataframe, i + 3, 1) = ">" And _
				GetOvladaciKodTiskarny(Mid(dataframe, i, 4)) <> -1 Then
					' Four-character tags such as <LF> or <CR> are tried first; for "<NULL>" the
					' fourth character is "L", not ">", so that tag falls through to the
					' six-character test.
					Dec.Add(GetOvladaciKodTiskarny(Mid(dataframe, i, 4)))
					decollBezZdvojeni.Add(GetOvladaciKodTiskarny(Mid(dataframe, i, 4)))
					' Skips the rest of the tag: for "<LF>A" the counter goes from 1 to 4 and Next
					' moves it to 5, so "A" (65) is read next.
					i = i + 3
				ElseIf Mid(dataframe, i, 1) = "<" And Mid(dataframe, i + 5, 1) = ">" And _
				GetOvladaciKodTiskarny(Mid(dataframe, i, 6)) <> -1 Then
					' Six-character tags such as <NULL>, <SPOH> or <_LHR>; text in angle brackets
					' that GetOvladaciKodTiskarny doesn't know is sent character by character.
					Dec.Add(GetOvladaciKodTiskarny(Mid(dataframe, i, 6)))
					decollBezZdvojeni.Add(GetOvladaciKodTiskarny(Mid(dataframe, i, 6)))
					i = i + 5
				Else
					' Mid past the end of the string returns an empty string, so a "<" near the
					' end fails both tag tests and is sent as a literal character.
					temp = Asc(Mid(dataframe, i, 1))

					'zdvojovani DLE
					If temp = &H10 Then
						' The sent list gets the byte twice while the CRC list and Zdvojeni record
						' it once, so length and checksum match the undoubled data.
						Dec.Add(temp)
						Dec.Add(temp)
						decollBezZdvojeni.Add(temp)
						zdvojenidle += 1
					Else
						Dec.Add(temp)
						decollBezZdvojeni.Add(temp)
					End If

				End If
			Next

			result.DecodeCol = Dec
			result.DecodeColbezZdvojeni = decollBezZdvojeni
			result.Zdvojeni = zdvojenidle

			Return result

		End Function

		''' <summary>
		''' Splits an amount into whole part, hundredths and an integer in hundredths: 19526.2 gives
		''' "  19526", "20" and 1952620; 12 gives "     12", "00" and 1200.
		''' </summary>
		Private Shared Function ParseCastka(ByVal Castka As Double) As Castka
			Dim CelaCastka As String
			Dim Haleru As String

			' ToString uses the current culture, and replacing "." with "," lets the split below
			' work whether the decimal mark is a dot or a comma.
			Dim str As String = Castka.ToString
			str = str.Replace(".", ",")

			Dim arr As Array = Split(str, ",")


			' Whole numbers have no separator and give one part, so their hundredths default to
			' "00".
			If arr.Length = 2 Then
				CelaCastka = arr(0)
				Haleru = arr(1)
			Else
				CelaCastka = arr(0)
				Haleru = "00"
			End If

			ParseCastka.CelaCastka = CelaCastka.PadLeft(7, " ")
			' A single fractional digit such as "5" from 1.5 is right-padded to "50", so 1.5
			' becomes 150 hundredths, not 15.
			ParseCastka.Halire = Haleru.PadRight(2, "0")
			' The digits are joined as text and the string converted to Integer, e.g. "-3" and
			' "50" give -350; the padding spaces don't affect the number.
			ParseCastka.CastkaInteger = (CelaCastka + Haleru.PadRight(2, "0")).PadLeft(5, " ")
		End Function


		''' <summary>
		''' Funkce pro vrazeni ovladaciho kodu Fiskalni tiskarny
		''' </summary>
		Private Function GetOvladaciKodTiskarny(ByVal kod As String) As Integer

			' Case-insensitive lookup of the tags DecodeString understands; -1 marks text that is
			' not a tag, and the box-drawing codes match the characters the preview functions
			' substitute.
			Select Case kod.ToUpper
				Case "<LF>"
					Return 10
				Case "<FF>"
					Return 12
				Case "<CR>"
					Return 13
				Case "<NULL>"
					Return 0
				Case "<_LHR>" 'rohy tabulky
					Return 201
				Case "<_PHR>" 'rohy tabulky
					Return 187
				Case "<_LSR>" 'rohy tabulky
					Return 200
				Case "<_PSR>" 'rohy tabulky
					Return 188
				Case "<SPOH>" 'spojovnik
					Return 205
				Case "<SPOV>" 'svisla cara
					Return 186
				Case Else
					Return -1
			End Select
		End Function

#End Region

#Region "Funkce Fiskalniho modulu"
		'================================

		Private Sub serport_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles serport.DataReceived

			' Runs on a serial port event thread; a reply is read as exactly five bytes.
			Dim cache(0 To 4) As Byte
			' The event can fire with nothing left to read once an earlier handler has consumed
			' the bytes, so it returns without touching the flags.
			If Me.serport.BytesToRead = 0 Then Exit Sub


			For i = 0 To 4
				' ReadByte blocks until each byte arrives, so a reply shorter than five bytes
				' holds this handler until more data comes.
				cache(i) = CByte(Me.serport.ReadByte)
			Next

			' The third byte of the reply is the status, stored through OdpovedModulu and
			' converted to NavratovyStav.
			Me.OdpovedModulu = cache(2)
			' Set after the status is stored, so the sender's loop, which exits on this flag,
			' returns the new status, not the previous one.
			Me.ModuleResponse = True


			Exit Sub

		End Sub

		''' <summary>
		''' Sends the pulse value as the four bytes BitConverter gives for an Integer in machine
		''' byte order; each byte becomes a character, DecodeString turns it back through Asc and
		''' doubles any 0x10.
		''' </summary>
		Public Function OtevritZasuvku(ByVal cas As Integer) As NavratovyStav

			Dim text As String
			Dim buff() As Byte
			text = ""

			buff = BitConverter.GetBytes(cas)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			' E.g. a pulse value of 200 gives the bytes C8 00 00 00 as the four data bytes.
			Return SendDataToPrinter(KodyModulu.ZadostoOtevreniZasuvky, text)

		End Function

		''' <summary>
		'''Test komunikace
		''' </summary>
		Public Function TestKomunikace() As NavratovyStav
			' A single carriage return as free text, used as a cheap round trip; the reply status
			' tells whether the module is answering.
			Return SendDataToPrinter(KodyModulu.VolnyText, "<CR>")
		End Function

		''' <summary>
		'''Inicializace systemu
		''' </summary>
		Public Function Init() As NavratovyStav
			' The <NULL> tag becomes one data byte of 0, so the frame is never empty.
			Return SendDataToPrinter(KodyModulu.InicializaceModulu, "<NULL>")
		End Function

		''' <summary>
		'''Otevreni smeny
		''' </summary>
		Public Function OtevritSmenu(ByVal Datum As System.DateTime) As NavratovyStav
			' The date goes out as eight ASCII digits: four-digit year, then zero-padded month and
			' day; the year is not padded.
			Dim den, mesic, rok As String
			den = Datum.Day.ToString.PadLeft(2, "0")
			mesic = Datum.Month.ToString.PadLeft(2, "0")
			rok = Datum.Year

			Return SendDataToPrinter(KodyModulu.OtevreniSmeny, rok & mesic & den)
		End Function

		''' <summary>
		'''Tisk volneho textu
		''' </summary>
		Public Function VolnyText(ByVal text As String) As NavratovyStav
			Return SendDataToPrinter(KodyModulu.VolnyText, text)
		End Function

		''' <summary>
		'''Oznameni neplatneho paragonu
		''' </summary>
		Public Function NeplatnyParagon() As NavratovyStav
			Return SendDataToPrinter(KodyModulu.NeplatnyParagon, "<NULL>")
		End Function

		''' <summary>
		'''Denni uzaverka
		''' </summary>
		Public Function DenniUzaverka(ByVal datum As System.DateTime) As NavratovyStav
			Dim den, mesic, rok As String
			den = datum.Day.ToString.PadLeft(2, "0")
			mesic = datum.Month.ToString.PadLeft(2, "0")
			rok = datum.Year
			' Same year-month-day text as OtevritSmenu, under the daily closure code.
			Return SendDataToPrinter(KodyModulu.DenniUzaverka, rok & mesic & den)
		End Function


		''' <summary>
		'''Mesicni uzaverka
		''' </summary>
		Public Function MesicniUzaverka(ByVal datum As System.DateTime) As NavratovyStav
			Dim den, mesic, rok As String
			den = datum.Day.ToString.PadLeft(2, "0")
			mesic = datum.Month.ToString.PadLeft(2, "0")
			rok = datum.Year
			' Same date text under the monthly closure code; the day is sent even though the
			' closure covers a month.
			Return SendDataToPrinter(KodyModulu.MesicniUzaverka, rok & mesic & den)
		End Function

		''' <summary>
		'''Tisk celkovych součtů od do
		''' </summary>
		Public Function VypisCelkovychSouctuOdDo(ByVal DatumOd As System.DateTime, ByVal DatumDo As System.DateTime) As NavratovyStav
			Dim denOd, mesicOd, rokOd, denDo, mesicDo, rokDo As String

			denOd = DatumOd.Day.ToString.PadLeft(2, "0")
			mesicOd = DatumOd.Month.ToString.PadLeft(2, "0")
			rokOd = DatumOd.Year

			denDo = DatumDo.Day.ToString.PadLeft(2, "0")
			mesicDo = DatumDo.Month.ToString.PadLeft(2, "0")
			rokDo = DatumDo.Year

			' Two eight-digit dates back to back, start first, giving 16 data bytes.
			Return SendDataToPrinter(KodyModulu.VypisCelkovychSouctuOdDo, rokOd & mesicOd & denOd & rokDo & mesicDo & denDo)
		End Function

		''' <summary>
		'''Nastaveni sazeb DPH
		''' </summary>
		Public Function NastaveniSazebDPH(ByVal DPH1 As String, ByVal DPH2 As String) As NavratovyStav
			' Each rate is left-padded to two characters and followed by a 0 byte: rates "5" and
			' "21" give " 5", 0, "21", 0; PadLeft does not shorten longer text.
			Return SendDataToPrinter(KodyModulu.NastaveniSazebDPH, DPH1.PadLeft(2, " ") & "<NULL>" & DPH2.PadLeft(2, " ") & "<NULL>")
		End Function

		''' <summary>
		'''Kontrola dennich Sum
		''' </summary>
		Public Function KontrolaDennichSum() As NavratovyStav
			Return SendDataToPrinter(KodyModulu.KontrolaDennichSum, "<NULL>")
		End Function

		''' <summary>
		'''Kontrola mesicnich sum
		''' </summary>
		Public Function KontrolaMesicnichSum() As NavratovyStav
			Return SendDataToPrinter(KodyModulu.KontrolaMesicnichSum, "<NULL>")
		End Function

		''' <summary>
		'''Kopie posledni denni uzaverky
		''' </summary>
		Public Function KopiePosledniDenniUzaverky() As NavratovyStav
			Return SendDataToPrinter(KodyModulu.KopiePosledniDenniUzaverky, "<NULL>")
		End Function

		''' <summary>
		'''Kopie posledni mesicni uzaverky
		''' </summary>
		Public Function KopiePosledniMesicniUzaverky() As NavratovyStav
			Return SendDataToPrinter(KodyModulu.KopiePosledniMesicniUzaverky, "<NULL>")
		End Function

		''' <summary>
		'''Posun a odstrih paraonu v tiskarne
		''' </summary>
		Public Function Posunout(ByVal PocetRadku As Integer, ByVal PocetRidicichZnaku As Integer, ByVal PrvniRidiciZnak As String, ByVal DruhyRidiciZnak As String, ByVal TretiRidiciZnak As String) As NavratovyStav
			'priraddelka poctu radku
			Dim coll As Collection = New Collection

			' Line count first, then as many control characters as PocetRidicichZnaku says; any
			' count outside 0 to 3 leaves the collection empty and the frame has no data.
			Select Case PocetRidicichZnaku
				Case 0
					coll.Add(PocetRadku)
				Case 1
					coll.Add(PocetRadku)
					coll.Add(PrvniRidiciZnak)
				Case 2
					coll.Add(PocetRadku)
					coll.Add(PrvniRidiciZnak)
					coll.Add(DruhyRidiciZnak)
				Case 3
					coll.Add(PocetRadku)
					coll.Add(PrvniRidiciZnak)
					coll.Add(DruhyRidiciZnak)
					coll.Add(TretiRidiciZnak)
			End Select

			' Uses the collection overload so the line count and control characters go out as raw
			' bytes instead of being parsed as text.
			Return SendDataToPrinter(KodyModulu.PosunaOdstihnutiPapiruvTiskarne, coll)
		End Function



		' =================== Paragon

		''' <summary>
		'''hlavicka parangu hned jak to jde
		''' </summary>
		Private Function HlavickaParagonu1Ramec(ByVal datum As System.DateTime, ByVal text As String) As NavratovyStav
			' The first header frame is the date as year-month-day text followed directly by the
			' first header line, with no separator.
			Dim den, mesic, rok As String
			den = datum.Day.ToString.PadLeft(2, "0")
			mesic = datum.Month.ToString.PadLeft(2, "0")
			rok = datum.Year

			Return SendDataToPrinter(KodyModulu.ZahlaviParagonu, rok & mesic & den & text)
		End Function

		''' <summary>
		'''Hlavicka paragonu zbytek textu
		''' </summary>
		Private Function HlavickaParagonu2Ramec(ByVal text As String) As NavratovyStav
			' Later receipt lines reuse the header code without the date prefix; PrintParagon
			' sends items and VAT lines through this one too.
			Return SendDataToPrinter(KodyModulu.ZahlaviParagonu, text)
		End Function

		''' <summary>
		'''Souhrne udaje z paragonu celkova suma s DPH textova cast
		''' </summary>
		Private Function SouhrneUdajeParagonu1Ramec(ByVal CastkasDPH As Double, ByVal DelkaCastky As Integer, ByVal textpred As String, ByVal textpo As String) As NavratovyStav

			'p = 19 526.20
			Dim Castka As Double = CastkasDPH.ToString("F").PadLeft(DelkaCastky, " ")

			' The label is padded to 62 characters so the amount always starts in the same column.
			textpred = textpred.PadRight(62, " ")
			' Formatting to "F" and converting back rounds the total to two decimals before
			' ParseCastka; a total of 19526.2 gives a line of the padded label, "  19526", ".",
			' "20", the trailing text and a line feed.
			Return SendDataToPrinter(KodyModulu.SouhrneUdajeParagonu, textpred & ParseCastka(Castka).CelaCastka & "." & ParseCastka(Castka).Halire & textpo & "<LF>")

		End Function

		''' <summary>
		'''Souhrne udaje z paragonu celkova suma s DPH datova cast
		''' </summary>
		Private Function SouhrneUdajeParagonu2Ramec(ByVal Data As SouhrneUdajeParagonu2RamecData) As NavratovyStav

			' Builds a binary frame of seven amounts in hundredths, four bytes each via
			' BitConverter, 28 data bytes before DLE doubling.
			Dim text As String = ""
			Dim buff() As Byte

			' E.g. 12.5 becomes 1250 hundredths, sent as E2 04 00 00 in machine byte order.
			buff = BitConverter.GetBytes(ParseCastka(Data.CelkovaSumaMinusovehoObratuSDPH).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			buff = BitConverter.GetBytes(ParseCastka(Data.CelkovaSumaPlusovehoObratuSDPH).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			buff = BitConverter.GetBytes(ParseCastka(Data.CelkovaSumaObratuVeSkupinaDPHOsvobozena).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			buff = BitConverter.GetBytes(ParseCastka(Data.CelkovaSumaObratuVeSkupinaDPHSnizena).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			buff = BitConverter.GetBytes(ParseCastka(Data.CelkovaSumaObratuVeSkupinaDPHZvysena).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			buff = BitConverter.GetBytes(ParseCastka(Data.SumaDPHSnizena).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			buff = BitConverter.GetBytes(ParseCastka(Data.SumaDPHZvysena).CastkaInteger)

			For i = 0 To buff.Length - 1
				text &= Chr(buff(i))
			Next

			' Text built from raw bytes goes through DecodeString, so a 0x10 byte inside an amount
			' is doubled on the wire but counted once in length and CRC.
			Return SendDataToPrinter(KodyModulu.SouhrneUdajeParagonu, text)

		End Function

		''' <summary>
		'''Zapati par.
		''' </summary>
		Private Function ZapatiParagonu(ByVal text As String) As NavratovyStav
			' The whole footer goes out as one frame; its <LF> tags become line-feed bytes through
			' DecodeString, not separate frames.
			Return SendDataToPrinter(KodyModulu.ZapatiParagonuvTextoveForme, text)
		End Function

		''' <summary>
		'''dynamicky vygeneruje preview paragonu
		''' </summary>
		Public Shared Function ParagonKopiePreview(ByVal paragon As ObsahDokladu_FM520) As String

			' Builds the copy receipt as plain text in the same order as the printed copy: header,
			' items, VAT lines, total line and footer, joined with CR LF.
			Dim design As FM520_ParagonNavrhKopie.ParagonKopie = FM520_ParagonNavrhKopie.LoadParagonDesign()

			' Template line breaks (Chr 10) are removed so that only <LF> tags split lines; the
			' same rule holds for every section below.
			Dim zahlavi() As String = Split(Replace(FM520_ParagonNavrhKopie.ReplaceVariablesPreview(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			Dim vetsinatext As String = ""

			For i = 1 To paragon.Count

				vetsinatext &= FM520_ParagonNavrhKopie.ReplaceVariablesPreviewPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon(i))
			Next

			Dim polozky() As String = Split(Replace(vetsinatext, Chr(10), ""), "<LF>")
			Dim DPH() As String = Split(Replace(FM520_ParagonNavrhKopie.ReplaceVariablesPreview(design.SouhrnDPH_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			Dim zapati() As String = Split(Replace(FM520_ParagonNavrhKopie.ReplaceVariablesPreview(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")


			Dim DatovaCast As String = ""

			' The first header line is always added, since Split returns at least one element even
			' for empty text.
			DatovaCast = DatovaCast & zahlavi(0).ToString & Chr(13) & Chr(10)

			' The last element of each split is skipped: "A<LF>B<LF>" splits into "A", "B" and "",
			' so only text followed by an <LF> tag appears.
			For i = 1 To zahlavi.Length - 1
				If i < zahlavi.Length - 1 Then
					DatovaCast = DatovaCast & zahlavi(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			For i = 0 To polozky.Length - 1
				If i < polozky.Length - 1 Then
					DatovaCast = DatovaCast & polozky(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			For i = 0 To DPH.Length - 1
				If i < DPH.Length - 1 Then
					DatovaCast = DatovaCast & DPH(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			'CELKOVA SUMA MINUSOVY
			Dim celkova As String = ""

			Dim ParagonInfo As ObsahDokladu_FM520._ParagonInfo = paragon.ParagonInfo
			' The total is rounded to two decimals the same way as in SouhrneUdajeParagonu1Ramec,
			' so the preview matches the printed total line.
			Dim mconvertedCastkaSDph As Double = ParagonInfo.CelkovaCastkasDPH.ToString("F").PadLeft(design.DelkaNazvuPolozky, " ")

			celkova = design.CelkovySoucet_TextPred.PadRight(62, " ")
			celkova = celkova & ParseCastka(mconvertedCastkaSDph).CelaCastka & "." & ParseCastka(mconvertedCastkaSDph).Halire & design.CelkovySoucet_TextPo & Chr(13) & Chr(10)

			' The total line is built here, not by the template, so its box-drawing tags are
			' replaced with the same character codes GetOvladaciKodTiskarny sends to the module.
			celkova = celkova.Replace("<_LHR>", Chr(201))
			celkova = celkova.Replace("<_PHR>", Chr(187))
			celkova = celkova.Replace("<_LSR>", Chr(200))
			celkova = celkova.Replace("<_PSR>", Chr(188))
			celkova = celkova.Replace("<SPOH>", Chr(205))
			celkova = celkova.Replace("<SPOV>", Chr(186))

			DatovaCast = DatovaCast & celkova
			'KONEC CELKOVA SUMA MINUSOVY


			For i = 0 To zapati.Length - 1
				If i < zapati.Length - 1 Then
					DatovaCast = DatovaCast & zapati(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			' The footer is split and trimmed like the other sections, so footer text after the
			' last <LF> tag is left out.
			Return DatovaCast
		End Function

		''' <summary>
		'''dynamicky vygeneruje preview paragonu
		''' </summary>
		Public Shared Function ParagonPreview(ByVal paragon As ObsahDokladu_FM520) As String

			' Same assembly as ParagonKopiePreview, but with the regular receipt design and its
			' variable functions.
			Dim design As FM520_ParagonNavrh.Paragon = FM520_ParagonNavrh.LoadParagonDesign()

			Dim zahlavi() As String = Split(Replace(FM520_ParagonNavrh.ReplaceVariablesPreview(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			Dim vetsinatext As String = ""

			For i = 1 To paragon.Count

				vetsinatext &= FM520_ParagonNavrh.ReplaceVariablesPreviewPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon(i))
			Next

			Dim polozky() As String = Split(Replace(vetsinatext, Chr(10), ""), "<LF>")
			Dim DPH() As String = Split(Replace(FM520_ParagonNavrh.ReplaceVariablesPreview(design.SouhrnDPH_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			Dim zapati() As String = Split(Replace(FM520_ParagonNavrh.ReplaceVariablesPreview(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")


			Dim DatovaCast As String = ""

			DatovaCast = DatovaCast & zahlavi(0).ToString & Chr(13) & Chr(10)

			For i = 1 To zahlavi.Length - 1
				If i < zahlavi.Length - 1 Then
					DatovaCast = DatovaCast & zahlavi(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			For i = 0 To polozky.Length - 1
				If i < polozky.Length - 1 Then
					DatovaCast = DatovaCast & polozky(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			For i = 0 To DPH.Length - 1
				If i < DPH.Length - 1 Then
					DatovaCast = DatovaCast & DPH(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			'CELKOVA SUMA MINUSOVY
			Dim celkova As String = ""

			Dim ParagonInfo As ObsahDokladu_FM520._ParagonInfo = paragon.ParagonInfo
			Dim mconvertedCastkaSDph As Double = ParagonInfo.CelkovaCastkasDPH.ToString("F").PadLeft(design.DelkaNazvuPolozky, " ")

			celkova = design.CelkovySoucet_TextPred.PadRight(62, " ")
			celkova = celkova & ParseCastka(mconvertedCastkaSDph).CelaCastka & "." & ParseCastka(mconvertedCastkaSDph).Halire & design.CelkovySoucet_TextPo & Chr(13) & Chr(10)

			celkova = celkova.Replace("<_LHR>", Chr(201))
			celkova = celkova.Replace("<_PHR>", Chr(187))
			celkova = celkova.Replace("<_LSR>", Chr(200))
			celkova = celkova.Replace("<_PSR>", Chr(188))
			celkova = celkova.Replace("<SPOH>", Chr(205))
			celkova = celkova.Replace("<SPOV>", Chr(186))

			DatovaCast = DatovaCast & celkova
			'KONEC CELKOVA SUMA MINUSOVY


			For i = 0 To zapati.Length - 1
				If i < zapati.Length - 1 Then
					DatovaCast = DatovaCast & zapati(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			Return DatovaCast
		End Function

		''' <summary>
		'''dynamicky vygeneruje preview paragonu storno
		''' </summary>
		Public Shared Function ParagonStornoPreview(ByVal paragon As ObsahDokladu_FM520) As String

			' Same assembly again with the storno design; the total line format is identical.
			Dim design As FM520_ParagonNavrhStorno.ParagonStorno = FM520_ParagonNavrhStorno.LoadParagonDesign()

			Dim zahlavi() As String = Split(Replace(FM520_ParagonNavrhStorno.ReplaceVariablesPreview(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			Dim vetsinatext As String = ""

			For i = 1 To paragon.Count

				vetsinatext &= FM520_ParagonNavrhStorno.ReplaceVariablesPreviewPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon(i))
			Next

			Dim polozky() As String = Split(Replace(vetsinatext, Chr(10), ""), "<LF>")
			Dim DPH() As String = Split(Replace(FM520_ParagonNavrhStorno.ReplaceVariablesPreview(design.SouhrnDPH_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			Dim zapati() As String = Split(Replace(FM520_ParagonNavrhStorno.ReplaceVariablesPreview(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")


			Dim DatovaCast As String = ""

			DatovaCast = DatovaCast & zahlavi(0).ToString & Chr(13) & Chr(10)

			For i = 1 To zahlavi.Length - 1
				If i < zahlavi.Length - 1 Then
					DatovaCast = DatovaCast & zahlavi(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			For i = 0 To polozky.Length - 1
				If i < polozky.Length - 1 Then
					DatovaCast = DatovaCast & polozky(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			For i = 0 To DPH.Length - 1
				If i < DPH.Length - 1 Then
					DatovaCast = DatovaCast & DPH(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			'CELKOVA SUMA MINUSOVY
			Dim celkova As String = ""

			Dim ParagonInfo As ObsahDokladu_FM520._ParagonInfo = paragon.ParagonInfo
			Dim mconvertedCastkaSDph As Double = ParagonInfo.CelkovaCastkasDPH.ToString("F").PadLeft(design.DelkaNazvuPolozky, " ")

			celkova = design.CelkovySoucet_TextPred.PadRight(62, " ")
			celkova = celkova & ParseCastka(mconvertedCastkaSDph).CelaCastka & "." & ParseCastka(mconvertedCastkaSDph).Halire & design.CelkovySoucet_TextPo & Chr(13) & Chr(10)

			celkova = celkova.Replace("<_LHR>", Chr(201))
			celkova = celkova.Replace("<_PHR>", Chr(187))
			celkova = celkova.Replace("<_LSR>", Chr(200))
			celkova = celkova.Replace("<_PSR>", Chr(188))
			celkova = celkova.Replace("<SPOH>", Chr(205))
			celkova = celkova.Replace("<SPOV>", Chr(186))

			DatovaCast = DatovaCast & celkova
			'KONEC CELKOVA SUMA MINUSOVY

			For i = 0 To zapati.Length - 1
				If i < zapati.Length - 1 Then
					DatovaCast = DatovaCast & zapati(i).ToString & Chr(13) & Chr(10)
				End If
			Next

			Return DatovaCast
		End Function

		''' <summary>
		'''Tisk paragonu - prevzata funkce z minula s modifikaci na tisk z DCO
		''' </summary>
		Public Function PrintParagon(ByVal paragon As ObsahDokladu_FM520, ByVal ShowProgress As Boolean) As NavratovyStav

			' Builds every text section first, then sends in a fixed order: drawer, dated header
			' frame, remaining header lines, items, VAT lines, summary text, summary amounts,
			' footer, then marks the document and cuts the paper; progress key "3" covers
			' preparation and "4" the sending.
			Dim design As FM520_ParagonNavrh.Paragon = FM520_ParagonNavrh.LoadParagonDesign()
			Dim status As NavratovyStav

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 10

			End If

			' Unlike the preview functions, the footer below is kept as one string and not split,
			' because it is sent as a single frame.
			Dim zahlavi() As String = Split(Replace(FM520_ParagonNavrh.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 20

			End If

			Dim vetsinatext As String = ""

			For i = 1 To paragon.Count

				vetsinatext &= FM520_ParagonNavrh.ReplaceVariablesPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon(i))
			Next


			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 50

			End If

			Dim polozky() As String = Split(Replace(vetsinatext, Chr(10), ""), "<LF>")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 60

			End If


			Dim DPH() As String = Split(Replace(FM520_ParagonNavrh.ReplaceVariables(design.SouhrnDPH_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 80

			End If


			Dim zapati As String = Replace(FM520_ParagonNavrh.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), "")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 100

			End If

			' The drawer is opened before anything is printed; if the module does not answer OK,
			' nothing else is sent.
			status = OtevritZasuvku(design.ImpulzProOtevreniZasuvky)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 10

			End If
			' The header frame takes the current time, not a date from the document.
			status = HlavickaParagonu1Ramec(Now, zahlavi(0).ToString & "<LF>")
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 20

			End If
			' Each remaining header line is a separate frame ending in its own <LF>; the last
			' split element is skipped as in the previews.
			For i = 1 To zahlavi.Length - 1
				If i < zahlavi.Length - 1 Then
					status = HlavickaParagonu2Ramec(zahlavi(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 30

			End If

			' Items and VAT lines reuse the header frame code, one frame per line.
			For i = 0 To polozky.Length - 1
				If i < polozky.Length - 1 Then
					status = HlavickaParagonu2Ramec(polozky(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 40

			End If

			For i = 0 To DPH.Length - 1
				If i < DPH.Length - 1 Then
					status = HlavickaParagonu2Ramec(DPH(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 50

			End If

			' The summary text frame must come after all lines and before the binary totals frame.
			status = SouhrneUdajeParagonu1Ramec(paragon.ParagonInfo.CelkovaCastkasDPH, design.DelkaNazvuPolozky, design.CelkovySoucet_TextPred, design.CelkovySoucet_TextPo)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 60

			End If

			' The totals come from the document's SouhrneUdaje and are sent in the structure's
			' field order.
			status = SouhrneUdajeParagonu2Ramec(paragon.SouhrneUdaje)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 70

			End If

			' Footer text goes out as one frame.
			status = ZapatiParagonu(zapati)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 80
			End If

			'oznacit doklad jako vytisteny
			Dim command As New SqlClient.SqlCommand("UPDATE DOKLADY SET  PrintedOnFiskal=1, FiskalComputerName=@FiskalComputerName WHERE ID=" & paragon.ParagonInfo.ParagonID, Core.NETCore.Database.Connection)
			' The document is marked as printed after the footer succeeded and before the cut, so
			' a failed cut still leaves it recorded.
			command.Parameters.AddWithValue("@FiskalComputerName", If(FiskalniModuly.GetComputerInfo.ComputerName, ""))
			command.ExecuteNonQuery()
			Database.Close(command)

			'posunuti papiru do odstrihavaciho stare hlavy a odtrizeni
			status = Posunout(design.PosunOPocetRadku, design.PocetRidicichZnakuProOdtrzeni, design.RidiciZnak_Prvni, design.RidiciZnak_Druhy, design.RidiciZnak_Treti)
			' Any non-OK cut result becomes ChybaPriPokusuOdstihnoutPapir, which tells the caller
			' the receipt itself was written.
			If status <> NavratovyStav.OK Then
				status = NavratovyStav.ChybaPriPokusuOdstihnoutPapir
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 100
			End If

			Return status

		End Function


		''' <summary>
		'''Tisk paragonu - kopie - prevzata funkce z minula s modifikaci na tisk z DCO
		''' </summary>
		Public Function PrintParagonKopie(ByVal paragon As ObsahDokladu_FM520) As NavratovyStav

			' Prints a copy as free-text frames only: no dated header frame, no binary totals, no
			' database update, and progress always reported.
			Dim design As FM520_ParagonNavrhKopie.ParagonKopie = FM520_ParagonNavrhKopie.LoadParagonDesign()
			Dim status As NavratovyStav

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 10

			Dim zahlavi() As String = Split(Replace(FM520_ParagonNavrhKopie.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 20

			Dim vetsinatext As String = ""

			For i = 1 To paragon.Count

				vetsinatext &= FM520_ParagonNavrhKopie.ReplaceVariablesPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon(i))
			Next

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 50

			Dim polozky() As String = Split(Replace(vetsinatext, Chr(10), ""), "<LF>")
			NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 60

			Dim DPH() As String = Split(Replace(FM520_ParagonNavrhKopie.ReplaceVariables(design.SouhrnDPH_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")
			NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 80

			Dim zapati As String = Replace(FM520_ParagonNavrhKopie.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), "")
			NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 100

			status = OtevritZasuvku(design.ImpulzProOtevreniZasuvky)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 10

			' Every line, including the first header line, goes out as VolnyText, so the module
			' treats the copy as plain text.
			status = VolnyText(zahlavi(0).ToString & "<LF>")
			If status <> NavratovyStav.OK Then
				Return status
			End If

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 20
			For i = 1 To zahlavi.Length - 1
				If i < zahlavi.Length - 1 Then
					status = VolnyText(zahlavi(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 30
			For i = 0 To polozky.Length - 1
				If i < polozky.Length - 1 Then
					status = VolnyText(polozky(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 40
			For i = 0 To DPH.Length - 1
				If i < DPH.Length - 1 Then
					status = VolnyText(DPH(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			'CELKOVA SUMA PLUSOVA

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 50

			Dim ParagonInfo As ObsahDokladu_FM520._ParagonInfo = paragon.ParagonInfo
			' The total line is built here, as in the previews, but ends in an <LF> tag that
			' DecodeString turns into a line feed.
			Dim mconvertedCastkaSDph As Double = ParagonInfo.CelkovaCastkasDPH.ToString("F").PadLeft(design.DelkaNazvuPolozky, " ")

			Dim celkova As String
			celkova = design.CelkovySoucet_TextPred.PadRight(62, " ")
			celkova = celkova & ParseCastka(mconvertedCastkaSDph).CelaCastka & "." & ParseCastka(mconvertedCastkaSDph).Halire & design.CelkovySoucet_TextPo & "<LF>"

			status = VolnyText(celkova)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			'KONEC CELKOVA SUMA PLUSOVA

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 60
			' The footer is one free-text frame, with its <LF> tags decoded into line feeds.
			status = VolnyText(zapati)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 70
			'posunuti papiru do odstrihavaciho stare hlavy a odtrizeni
			status = Posunout(design.PosunOPocetRadku, design.PocetRidicichZnakuProOdtrzeni, design.RidiciZnak_Prvni, design.RidiciZnak_Druhy, design.RidiciZnak_Treti)
			If status <> NavratovyStav.OK Then
				status = NavratovyStav.ChybaPriPokusuOdstihnoutPapir
			End If

			NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 100

			Return status
		End Function

		''' <summary>
		'''Tisk paragonu Storno
		''' </summary>
		Public Function PrintParagonStorno(ByVal paragon As ObsahDokladu_FM520, ByVal ShowProgress As Boolean, ByVal IsStornoDoklad As Boolean) As NavratovyStav

			' Same frame order as PrintParagon with the storno design; the document is marked as
			' printed only when IsStornoDoklad is true.
			Dim design As FM520_ParagonNavrhStorno.ParagonStorno = FM520_ParagonNavrhStorno.LoadParagonDesign()
			Dim status As NavratovyStav

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 10

			End If

			Dim zahlavi() As String = Split(Replace(FM520_ParagonNavrhStorno.ReplaceVariables(design.Zahlavi_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 20

			End If

			Dim vetsinatext As String = ""

			For i = 1 To paragon.Count

				vetsinatext &= FM520_ParagonNavrhStorno.ReplaceVariablesPolozka(design.Polozky_Text, design.DelkaNazvuPolozky, design.ZarovnavatCastkyNaPocetZnaku, paragon(i))
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 50

			End If

			Dim polozky() As String = Split(Replace(vetsinatext, Chr(10), ""), "<LF>")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 60

			End If

			Dim DPH() As String = Split(Replace(FM520_ParagonNavrhStorno.ReplaceVariables(design.SouhrnDPH_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), ""), "<LF>")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 80

			End If

			Dim zapati As String = Replace(FM520_ParagonNavrhStorno.ReplaceVariables(design.Zapati_Text, design.ZarovnavatCastkyNaPocetZnaku, paragon), Chr(10), "")

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("3") = 100

			End If

			status = OtevritZasuvku(design.ImpulzProOtevreniZasuvky)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 10

			End If
			status = HlavickaParagonu1Ramec(Now, zahlavi(0).ToString & "<LF>")
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 20

			End If
			For i = 1 To zahlavi.Length - 1
				If i < zahlavi.Length - 1 Then
					status = HlavickaParagonu2Ramec(zahlavi(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 30

			End If

			For i = 0 To polozky.Length - 1
				If i < polozky.Length - 1 Then
					status = HlavickaParagonu2Ramec(polozky(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 40

			End If

			For i = 0 To DPH.Length - 1
				If i < DPH.Length - 1 Then
					status = HlavickaParagonu2Ramec(DPH(i).ToString & "<LF>")
					If status <> NavratovyStav.OK Then
						Return status
					End If
				End If
			Next

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 50

			End If

			status = SouhrneUdajeParagonu1Ramec(paragon.ParagonInfo.CelkovaCastkasDPH, design.DelkaNazvuPolozky, design.CelkovySoucet_TextPred, design.CelkovySoucet_TextPo)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 60

			End If

			status = SouhrneUdajeParagonu2Ramec(paragon.SouhrneUdaje)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 70

			End If

			status = ZapatiParagonu(zapati)
			If status <> NavratovyStav.OK Then
				Return status
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 80

			End If

			'oznacit doklad jako vytisteny
			If IsStornoDoklad = True Then
				' Marks the document and the computer name only for a storno document; otherwise
				' the database is left as it is.
				Dim command As New SqlClient.SqlCommand("UPDATE DOKLADY SET  PrintedOnFiskal=1, FiskalComputerName=@FiskalComputerName WHERE ID=" & paragon.ParagonInfo.ParagonID, Core.NETCore.Database.Connection)
				command.Parameters.AddWithValue("@FiskalComputerName", If(FiskalniModuly.GetComputerInfo.ComputerName, ""))
				command.ExecuteNonQuery()
				Database.Close(command)
			End If


			'posunuti papiru do odstrihavaciho stare hlavy a odtrizeni
			status = Posunout(design.PosunOPocetRadku, design.PocetRidicichZnakuProOdtrzeni, design.RidiciZnak_Prvni, design.RidiciZnak_Druhy, design.RidiciZnak_Treti)
			If status <> NavratovyStav.OK Then
				status = NavratovyStav.ChybaPriPokusuOdstihnoutPapir
			End If

			If ShowProgress = True Then
				NETCore.UserInterface.UI.Multitask.TaskProgressValue("4") = 100
			End If

			Return status

		End Function


		''' <summary>
		'''Handler elapsovani timeru
		''' </summary>
		Private Sub DataTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles DataTimer.Elapsed

			' Set before Stop; the send loop reads this flag, not the timer state, to detect the
			' timeout.
			Me.TimerElapsed = True
			' Stopping keeps the timer from firing again, since System.Timers.Timer repeats by
			' default.
			Me.DataTimer.Stop()

		End Sub

		Private Sub serport_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles serport.ErrorReceived

			' Only shows the error type to the user; it neither sets a status nor ends the send
			' loop, which still waits for a reply or the timeout.
			MsgBox("Chyba seriového portu. Popis chyby:" & e.EventType.ToString)

		End Sub
#End Region
	End Class
End Namespace
