' Keeps the settings for a serial code reader in an encrypted text file in the current working
' directory. Saving joins the fields in a fixed order with "###" separators, encrypts the string
' with clsAESV2 and writes it. Loading reverses these steps and reads the fields back by position,
' so both routines must keep the same field order. A missing file or any error while loading
' yields a fixed default set marked as not saved.
Imports System.IO
Namespace hardware
Public Class SerialPortCtecka

    ''' <summary>
    ''' This value is set once, when the class is first used, so a later change of the current
    ''' directory does not move the file.
    ''' </summary>
    Public Shared Cfile As String = My.Computer.FileSystem.CurrentDirectory & "\hardware.ns"

    ''' <summary>
    ''' SavedSetting is never written to the file; it only reports whether the values came from a
    ''' file that was read successfully.
    ''' </summary>
    Public Structure SerialPortSettings
        Dim Port As String
        Dim Baud As Integer
        Dim DataBits As Integer
        Dim StopBits As Integer
        Dim Parity As Integer
        Dim HandShake As Integer
        Dim SavedSetting As Boolean
        Dim DelkaKodu As Integer
        Dim PouzivatCtecku As Boolean
    End Structure


    ''' <summary>
    ''' Reads a single value from the file through file number 1, which must not be open elsewhere
    ''' during the call.
    ''' </summary>
    Public Shared Function LoadSerPortSettings() As SerialPortSettings
        Try
            If File.Exists(Cfile) Then
                Dim aes As clsAESV2
                Dim Data As String = ""
                Dim PoleNactenych As Array
                Dim Setting As New SerialPortSettings

                FileOpen(1, Cfile, OpenMode.Input)
                Try
                    Input(1, Data)
                Finally
                    FileClose(1)
                End Try

                aes = New clsAESV2(clsAESV2.KeySize.Bits128, "ENCRYPTION_KEY_PLACEHOLDER") 'Nastavíme klíč pro šifrování
                Data = aes.Decrypt(Data)
                ' Because the saved string begins with "###", element 0 is empty and fields start
                ' at 1. For example, "###COM3###9600###8###0###1###0###12###1###..." gives Port
                ' "COM3", Baud 9600, Parity 0, StopBits 1 and DelkaKodu 12.
                PoleNactenych = Split(Data, "###")

                Setting.Port = Trim(PoleNactenych(1))
                ' Val returns 0 for text that does not start with a number, so a damaged field
                ' becomes 0 rather than an error. A string with fewer than nine elements throws,
                ' and the Catch returns the defaults.
                Setting.Baud = Val(PoleNactenych(2))
                Setting.DataBits = Val(PoleNactenych(3))
                Setting.Parity = Val(PoleNactenych(4))
                Setting.StopBits = Val(PoleNactenych(5))
                Setting.HandShake = Val(PoleNactenych(6))
                Setting.DelkaKodu = Val(PoleNactenych(7))

                ' Only a field whose value is 1 turns the flag on; any other value, including an
                ' empty field, leaves it off.
                If Val(PoleNactenych(8)) = 1 Then
                    Setting.PouzivatCtecku = True
                Else
                    Setting.PouzivatCtecku = False
                End If

                Setting.SavedSetting = True

                Return Setting
            Else
                Dim Setting As New SerialPortSettings
                Setting.Port = "COM1"
                Setting.Baud = 9600
                Setting.DataBits = 8
                Setting.Parity = 0
                Setting.StopBits = 1
                Setting.HandShake = 0
                Setting.DelkaKodu = 1
                Setting.SavedSetting = False
                Return Setting
            End If
        Catch
            Dim Setting As New SerialPortSettings
            Setting.Port = "COM1"
            Setting.Baud = 9600
            Setting.DataBits = 8
            Setting.Parity = 0
            Setting.StopBits = 1
            Setting.HandShake = 0
            Setting.DelkaKodu = 1
            Setting.SavedSetting = False
            Return Setting
        End Try
    End Function

    ''' <summary>
    ''' Replaces the whole file. Errors are not caught here and reach the caller.
    ''' </summary>
    Public Shared Sub SaveSerPortSettings(ByVal Data As SerialPortSettings)
        Dim aes As clsAESV2
        Dim DataVString As String = ""

        FileOpen(1, Cfile, OpenMode.Output)

        ' The order Port, Baud, DataBits, Parity, StopBits, HandShake, DelkaKodu, flag must match
        ' the indices read in LoadSerPortSettings, with Parity before StopBits in both.
        DataVString += "###" & Data.Port
        DataVString += "###" & Data.Baud
        DataVString += "###" & Data.DataBits
        DataVString += "###" & Data.Parity
        DataVString += "###" & Data.StopBits
        DataVString += "###" & Data.HandShake
        DataVString += "###" & Data.DelkaKodu

        If Data.PouzivatCtecku = True Then
            DataVString += "###1"
        Else
            DataVString += "###0"
        End If

        ' These trailing separators add empty elements after the flag; the loader reads none of
        ' them.
        DataVString += "###"
        DataVString += "###"
        DataVString += "###"
        DataVString += "###"
        DataVString += "###"
        DataVString += "###"

        aes = New clsAESV2(clsAESV2.KeySize.Bits128, "ENCRYPTION_KEY_PLACEHOLDER") 'Nastavíme klíč pro šifrování
        DataVString = aes.Encrypt(DataVString)
        Print(1, DataVString)

        FileClose(1)
    End Sub

End Class
End Namespace
