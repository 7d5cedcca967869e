' Fills Infragistics combo editors with the fixed choices for a serial link: baud rate, data bits,
' stop bits, parity and handshake. Each kind has two overloads. Both clear the list and add the
' same items, each with a stored value and the text shown for it. The second overload then selects
' the item whose stored value equals the given integer. The methods share no state, so each call
' rebuilds its list from nothing.
Namespace hardware
Public Class SerialPort

    ''' <summary>
    ''' Clearing first means a repeated call on the same editor gives the same eighteen rates, not
    ''' duplicates. Each item's stored value and shown text are the same number.
    ''' </summary>
    Public Shared Sub AddBaudRate(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        cbox.Items.Clear()
        cbox.Items.Add(75, 75)
        cbox.Items.Add(110, 110)
        cbox.Items.Add(134, 134)
        cbox.Items.Add(150, 150)
        cbox.Items.Add(300, 300)
        cbox.Items.Add(600, 600)
        cbox.Items.Add(1200, 1200)
        cbox.Items.Add(1800, 1800)
        cbox.Items.Add(2400, 2400)
        cbox.Items.Add(4800, 4800)
        cbox.Items.Add(7200, 7200)
        cbox.Items.Add(9600, 9600)
        cbox.Items.Add(14400, 14400)
        cbox.Items.Add(19200, 19200)
        cbox.Items.Add(38400, 38400)
        cbox.Items.Add(57600, 57600)
        cbox.Items.Add(115200, 115200)
        cbox.Items.Add(128000, 128000)
    End Sub

    ''' <summary>
    ''' The rates are the same as in the plain overload, then a linear scan picks the selection: for
    ''' example, SelectedItem 9600 matches the twelfth item, so SelectedIndex becomes 11.
    ''' </summary>
    Public Shared Sub AddBaudRate(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedItem As Integer)
        cbox.Items.Clear()
        cbox.Items.Add(75, 75)
        cbox.Items.Add(110, 110)
        cbox.Items.Add(134, 134)
        cbox.Items.Add(150, 150)
        cbox.Items.Add(300, 300)
        cbox.Items.Add(600, 600)
        cbox.Items.Add(1200, 1200)
        cbox.Items.Add(1800, 1800)
        cbox.Items.Add(2400, 2400)
        cbox.Items.Add(4800, 4800)
        cbox.Items.Add(7200, 7200)
        cbox.Items.Add(9600, 9600)
        cbox.Items.Add(14400, 14400)
        cbox.Items.Add(19200, 19200)
        cbox.Items.Add(38400, 38400)
        cbox.Items.Add(57600, 57600)
        cbox.Items.Add(115200, 115200)
        cbox.Items.Add(128000, 128000)

        Dim i As Integer = 0
        ' The loop does not stop at a match, so with repeated values the last one would win. A
        ' value absent from the list, such as 250, causes no assignment at all.
        For i = 0 To cbox.Items.Count - 1
            ' DataValue is an Object, so this comparison is late-bound and compares it numerically
            ' with the integer argument.
            If cbox.Items(i).DataValue = SelectedItem Then
                cbox.SelectedIndex = i
            End If
        Next
    End Sub
    Public Shared Sub AddDataBits(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        cbox.Items.Clear()
        cbox.Items.Add(4, 4)
        cbox.Items.Add(5, 5)
        cbox.Items.Add(6, 6)
        cbox.Items.Add(7, 7)
        cbox.Items.Add(8, 8)
    End Sub

    ''' <summary>
    ''' Selection works as in the baud-rate overload: for example, 8 lands on index 4.
    ''' </summary>
    Public Shared Sub AddDataBits(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedItem As Integer)
        cbox.Items.Clear()
        cbox.Items.Add(4, 4)
        cbox.Items.Add(5, 5)
        cbox.Items.Add(6, 6)
        cbox.Items.Add(7, 7)
        cbox.Items.Add(8, 8)

        Dim i As Integer = 0
        For i = 0 To cbox.Items.Count - 1
            If cbox.Items(i).DataValue = SelectedItem Then
                cbox.SelectedIndex = i
            End If
        Next
    End Sub

    Public Shared Sub AddStopBits(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        cbox.Items.Clear()
        cbox.Items.Add(1, 1)
        ' The stored value is the number 1.5, while the shown text writes it with a decimal comma,
        ' so callers read the value back, not the text.
        cbox.Items.Add(1.5, "1,5")
        cbox.Items.Add(2, 2)
    End Sub

    ''' <summary>
    ''' SelectedItem is an Integer, so only the items stored as 1 and 2 can match here; for example,
    ''' 2 selects index 2.
    ''' </summary>
    Public Shared Sub AddStopBits(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedItem As Integer)
        cbox.Items.Clear()
        cbox.Items.Add(1, 1)
        cbox.Items.Add(1.5, "1,5")
        cbox.Items.Add(2, 2)

        Dim i As Integer = 0
        For i = 0 To cbox.Items.Count - 1
            If cbox.Items(i).DataValue = SelectedItem Then
                cbox.SelectedIndex = i
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parity items are listed with the stored values 1, 2, 0, 3, 4, so an item's value is not its
    ''' position, and callers must read DataValue rather than SelectedIndex.
    ''' </summary>
    Public Shared Sub AddParity(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        cbox.Items.Clear()
        cbox.Items.Add(1, "Lichá")
        cbox.Items.Add(2, "Sudá")
        cbox.Items.Add(0, "Žádná")
        cbox.Items.Add(3, "Značka")
        cbox.Items.Add(4, "Mezera")
    End Sub

    ''' <summary>
    ''' The scan matches on stored value, so SelectedItem 0 selects index 2, the third entry, and 4
    ''' selects index 4.
    ''' </summary>
    Public Shared Sub AddParity(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedItem As Integer)
        cbox.Items.Clear()
        cbox.Items.Add(1, "Lichá")
        cbox.Items.Add(2, "Sudá")
        cbox.Items.Add(0, "Žádná")
        cbox.Items.Add(3, "Značka")
        cbox.Items.Add(4, "Mezera")

        Dim i As Integer = 0
        For i = 0 To cbox.Items.Count - 1
            If cbox.Items(i).DataValue = SelectedItem Then
                cbox.SelectedIndex = i
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stored values 1, 2, 0 sit at positions 0, 1, 2, so value and index differ here as well.
    ''' </summary>
    Public Shared Sub AddHandShake(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor)
        cbox.Items.Clear()
        cbox.Items.Add(1, "Xon/Xoff")
        cbox.Items.Add(2, "Hardwarové")
        cbox.Items.Add(0, "Žádné")
    End Sub

    ''' <summary>
    ''' For example, SelectedItem 0 selects index 2 and SelectedItem 2 selects index 1.
    ''' </summary>
    Public Shared Sub AddHandShake(ByVal cbox As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal SelectedItem As Integer)
        cbox.Items.Clear()
        cbox.Items.Add(1, "Xon/Xoff")
        cbox.Items.Add(2, "Hardwarové")
        cbox.Items.Add(0, "Žádné")

        Dim i As Integer = 0
        For i = 0 To cbox.Items.Count - 1
            If cbox.Items(i).DataValue = SelectedItem Then
                cbox.SelectedIndex = i
            End If
        Next
    End Sub

End Class
End Namespace
