' Used by its caller (set_Quido): the Papouch Quido relay board that opens the cash drawer. Its
' settings are kept per workstation in FISKALNIMODUL_Navrh (key QUIDO|COMPUTER). Control talks Spinel 97
' over the serial port named in the connection string ("provider=SERIAL_PORT;comport=3;baudrate=115200").
Imports System.IO.Ports

Namespace hardware
    ''' <summary>
    ''' Holds only the nested Quido class; nothing here keeps state between calls.
    ''' </summary>
    Public Class PokladniSystemy

        Public Class Quido

            ''' <summary>
            ''' Time and DelayTime are milliseconds as Test uses them: the relay stays on for Time
            ''' after waiting DelayTime. ReleIndex counts relays from 0.
            ''' </summary>
            Public Structure QuidoSetting
                Dim ConnectionString As String
                Dim Time As Integer
                Dim DelayTime As Integer
                Dim ReleIndex As Integer
            End Structure

            Public Const NavrhKey As String = "QUIDO"
            ''' <summary>
            ''' Same "key=value;" form that ParseConnectionString reads; Test uses only comport and
            ''' baudrate, so the provider key is carried but not read.
            ''' </summary>
            Public Const DefaultConnectionString As String = "provider=SERIAL_PORT;comport=3;baudrate=115200"

            ''' <summary>
            ''' Reads the values stored under KeyFor("QUIDO", ""), supplying these defaults: the
            ''' default connection string, 500 ms on, no delay, relay index 0.
            ''' </summary>
            Public Shared Function LoadQuidoSettings() As QuidoSetting
                Dim v = FiskalniNavrhStore.Load(FM520_ParagonNavrhBase.KeyFor(NavrhKey, ""))
                Dim s As New QuidoSetting
                s.ConnectionString = FiskalniNavrhStore.GetText(v, "ConnectionString", DefaultConnectionString)
                s.Time = FiskalniNavrhStore.GetInt(v, "Time", 500)
                s.DelayTime = FiskalniNavrhStore.GetInt(v, "DelayTime", 0)
                s.ReleIndex = FiskalniNavrhStore.GetInt(v, "ReleIndex", 0)
                Return s
            End Function

            ''' <summary>A relay outside 0-3 or a negative time is refused (ArgumentException).</summary>
            Public Shared Sub SaveQuidoSettings(ByVal s As QuidoSetting)
                ' The message counts relays from 1 while ReleIndex counts from 0, so index 0-3 is
                ' relay 1-4.
                If s.ReleIndex < 0 OrElse s.ReleIndex > 3 Then Throw New ArgumentException("Relé musí být 1 až 4.")
                If s.Time < 0 OrElse s.DelayTime < 0 Then Throw New ArgumentException("Časy nesmí být záporné.")
                Dim v As New Dictionary(Of String, String)
                ' Appending "" stores a Nothing connection string as an empty one.
                v("ConnectionString") = s.ConnectionString & ""
                v("Time") = s.Time.ToString
                v("DelayTime") = s.DelayTime.ToString
                v("ReleIndex") = s.ReleIndex.ToString
                ' Saved under the same key LoadQuidoSettings reads, so the next load returns these
                ' values.
                FiskalniNavrhStore.Save(FM520_ParagonNavrhBase.KeyFor(NavrhKey, ""), v)
            End Sub

            ''' <summary>
            ''' Shared helpers only; Test opens and closes its own port on each call.
            ''' </summary>
            Public Class Control

                ''' <summary>Reads "key=value;..." (keys case-insensitive).</summary>
                Public Shared Function ParseConnectionString(ByVal ConnectionString As String) As Dictionary(Of String, String)
                    ' Case-insensitive keys let "ComPort=3" be found by Test's lookup of
                    ' "comport".
                    Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    For Each part In (ConnectionString & "").Split(";"c)
                        Dim eq = part.IndexOf("="c)
                        ' eq > 0 skips parts with no "=" and parts with an empty key; the value
                        ' keeps any later "=" characters, and a repeated key overwrites the
                        ' earlier one.
                        If eq > 0 Then d(part.Substring(0, eq).Trim) = part.Substring(eq + 1).Trim
                    Next
                    Return d
                End Function

                ''' <summary>A Spinel 97 frame to the universal address: "*a", length, address, signature,
                ''' instruction, data, checksum (255 minus the byte sum), CR.</summary>
                Public Shared Function SpinelFrame(ByVal Instrukce As Byte, ByVal Data As Byte()) As Byte()
                    ' Body is the universal address FEh, signature 02h, the instruction, then the
                    ' data bytes.
                    Dim body As New List(Of Byte) From {&HFE, &H2, Instrukce}
                    body.AddRange(Data)
                    ' The length counts the body plus the checksum and CR that follow it: with one
                    ' data byte the body is 4 bytes, so delka is 6, sent as 00h 06h.
                    Dim delka As Integer = body.Count + 2
                    Dim frame As New List(Of Byte) From {&H2A, &H61, CByte((delka >> 8) And &HFF), CByte(delka And &HFF)}
                    frame.AddRange(body)
                    Dim suma As Integer = 0
                    For Each b In frame
                        suma += b
                    Next
                    ' The checksum is taken over every byte added so far, including "*a" and the
                    ' length. Example, instruction 20h with data 81h: the bytes 2A 61 00 06 FE 02
                    ' 20 81 sum to 562, whose low byte is 50, giving 255 - 50 = 205 (CDh); 562 +
                    ' 205 = 767, which leaves 255 modulo 256.
                    frame.Add(CByte(&HFF - (suma And &HFF)))
                    frame.Add(&HD)
                    Return frame.ToArray
                End Function

                ''' <summary>Waits DelayTime ms, switches relay ReleIndex (0-3) on for Time ms, then off. Returns
                ''' False when the port can't be opened or the board doesn't answer.</summary>
                Public Shared Function Test(ByVal ConnectionString As String, ByVal Time As Integer, ByVal DelayTime As Integer, ByVal ReleIndex As Integer) As Boolean
                    Dim p = ParseConnectionString(ConnectionString)
                    ' No comport key gives COM1; the value is appended as written, so comport=3
                    ' opens COM3.
                    Dim port As String = "COM" & If(p.ContainsKey("comport"), p("comport"), "1")
                    Dim baud As Integer = 115200
                    ' Without a baudrate key the port runs at 115200.
                    If p.ContainsKey("baudrate") Then Integer.TryParse(p("baudrate"), baud)
                    Try
                        Using sp As New System.IO.Ports.SerialPort(port, baud, Parity.None, 8, StopBits.One)
                            ' One-second timeouts bound both writes and the final ReadByte; a
                            ' timeout throws and is caught below as False.
                            sp.ReadTimeout = 1000
                            sp.WriteTimeout = 1000
                            sp.Open()
                            If DelayTime > 0 Then Threading.Thread.Sleep(DelayTime)
                            ' Instruction 20h with one data byte: the low bits hold the relay
                            ' number from 1, and the on frame has 80h set, e.g. ReleIndex 2 sends
                            ' 83h and later 03h to switch it off.
                            Dim zapnout = SpinelFrame(&H20, New Byte() {CByte(&H80 Or (ReleIndex + 1))})
                            sp.Write(zapnout, 0, zapnout.Length)
                            ' Math.Max keeps a negative Time from reaching Thread.Sleep, which
                            ' rejects negatives other than -1 and treats -1 as waiting forever.
                            Threading.Thread.Sleep(Math.Max(0, Time))
                            Dim vypnout = SpinelFrame(&H20, New Byte() {CByte(ReleIndex + 1)})
                            sp.Write(vypnout, 0, vypnout.Length)
                            ' Only the first byte received is checked, and it may belong to the
                            ' reply to either frame; it must be 2Ah, the "*" that opens a Spinel
                            ' frame.
                            Return sp.ReadByte() = &H2A
                        End Using
                    Catch
                        ' Any failure, such as a missing or busy port, bad port settings or a read
                        ' timeout, returns False; Using has already closed the port.
                        Return False
                    End Try
                End Function
            End Class
        End Class

    End Class
End Namespace
