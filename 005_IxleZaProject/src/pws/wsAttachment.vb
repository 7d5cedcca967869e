Imports System.Runtime.Serialization
Imports Infragistics.Win

Namespace pws
Partial Public Class wsAttachmentFilter
    Inherits wsFilter
End Class

<DataContract()> _
<DebuggerDisplay("{ID}: {FileName} ({FileExt})")> _
Partial Public Class wsAttachment
    Inherits wsEntity
End Class

End Namespace
