' Declares an empty Exporter class in the Banky namespace; it has no members.
Namespace Banky
Public Class Exporter


End Class
End Namespace
