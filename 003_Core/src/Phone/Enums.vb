Namespace Phone

Public Class Enums
    ''' <summary>
    ''' Kinds of request sent to the phone system; numbering starts at 1, so zero matches no member.
    ''' </summary>
    Public Enum PBXRequest
        AgentLogIn = 1
        AgentLogOut = 2
        MakeCall = 3
        ListenCall = 4
        BargeInCall = 5

    End Enum
    ''' <summary>
    ''' These values are written to PHONE_CallsRecords.DownloadCallRecordRequest by
    ''' SetRequestDownloadCallRecordStatus.
    ''' </summary>
    Public Enum ThreeCXServerCommunicationStatus
        ''' <summary>
        ''' The only negative value, set apart from the positive download and transfer states.
        ''' </summary>
        Unknown = -1
        DownloadCallRecord = 1
        FileNotFound = 2
        FileTransferCompleted = 3
        FileTransferError = 4
    End Enum

End Class
End Namespace
