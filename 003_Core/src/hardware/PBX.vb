' Used by its callers (SettingForPBX, Partneri.UI, Phone.UI, settings panels): the telephone
' exchange (PBX) kinds the phone features work with, and the kinds of exchange lines.
Namespace hardware
    Partial Public Class PBX

        ''' <summary>
        ''' The exchange in use (SettingForPBX.UsedPBXInterfaceType); None when there is none.
        ''' </summary>
        Public Enum PBXInterfaceType As Integer
            None = 0
            NexSpan = 1
            ThreeCX = 2
            OmegaXapi = 3
        End Enum

        ''' <summary>
        ''' How the NexSpan exchange is reached (SettingForPBX.NexspanInterfaceType, stored as its number).
        ''' </summary>
        Public Enum NexspanInterfaceType As Integer
            Standard = 0
        End Enum

        ''' <summary>
        ''' An exchange line is a single extension or a hunting group.
        ''' </summary>
        Public Enum PBXExtensionType As Integer
            Extension = 0
            HuntingGroup = 1
        End Enum

    End Class
End Namespace
