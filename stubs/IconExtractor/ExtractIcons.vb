' Stand-in for the IconExtractor library (outside code; shell32 ExtractIconEx): an .ico file gives its icon;
' any other existing file gives the icon the system associates with it (System.Drawing). The index can't
' select among a DLL's icons here. A missing file throws FileNotFoundException.
Imports System.Drawing
Imports System.IO

Namespace IconExtractor

    Public Class ExtractIcons

        Public Function ExtractIkon(ByVal fileName As String, ByVal index As Integer) As Icon
            Dim f = Environment.ExpandEnvironmentVariables(If(fileName, "").Trim(""""c))
            If Not File.Exists(f) Then Throw New FileNotFoundException("Icon file not found", f)
            If Path.GetExtension(f).Equals(".ico", StringComparison.OrdinalIgnoreCase) Then Return New Icon(f)
            Return Icon.ExtractAssociatedIcon(f)
        End Function
    End Class

End Namespace
