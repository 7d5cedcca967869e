Imports Infragistics.Win

Namespace pws
Partial Public Class wsTicketFilter
    Inherits wsFilter

End Class

Partial Public Class wsTicket
    Inherits wsEntity

End Class

End Namespace
