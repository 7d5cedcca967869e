Imports System.Runtime.Serialization

Namespace pws

    ''' <summary>
    ''' Common base of the service's data classes (wsTicket, wsAttachment); they add no members here.
    ''' </summary>
    <DataContract()> _
    Public Class wsEntity
    End Class

    ''' <summary>
    ''' Common base of the service's list filters (wsTicketFilter, wsAttachmentFilter).
    ''' </summary>
    Public Class wsFilter
    End Class

End Namespace
