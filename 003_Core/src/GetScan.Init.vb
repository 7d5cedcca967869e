''' <summary>
''' Used by its callers (the GetScan constructors): fills the scanner, resolution and colour
''' choices. The first scanner item is the "choose a scanner" prompt that BtnStart checks for.
''' </summary>
Partial Class GetScan

    Private Sub Init()
        Me.CboScanner.Items.Clear()
        Me.CboScanner.Items.Add("", "-- vyberte skener --")
        Try
            Dim oManager As New WIA.DeviceManager
            For Each oInfo As WIA.DeviceInfo In oManager.DeviceInfos
                If oInfo.Type = WIA.WiaDeviceType.ScannerDeviceType Then
                    Me.CboScanner.Items.Add(oInfo.DeviceID, CStr(oInfo.Properties("Name").Value))
                End If
            Next
        Catch
            ' No WIA service: only the prompt stays, and BtnStart then asks for a scanner.
        End Try
        Me.CboScanner.SelectedIndex = If(Me.CboScanner.Items.Count > 1, 1, 0)

        Me.CboRozliseni.Items.Clear()
        For Each dpi As Integer In New Integer() {75, 150, 200, 300, 600}
            Me.CboRozliseni.Items.Add(dpi, dpi & " DPI")
        Next
        Me.CboRozliseni.SelectedIndex = 1

        Me.CboBarvy.Items.Clear()
        Me.CboBarvy.Items.Add(CInt(WiaScan.colormode.ScanRGB), "Barevně")
        Me.CboBarvy.Items.Add(CInt(WiaScan.colormode.ScanGray), "Odstíny šedi")
        Me.CboBarvy.Items.Add(CInt(WiaScan.colormode.ScanBW), "Černobíle")
        Me.CboBarvy.SelectedIndex = 1
    End Sub

End Class
