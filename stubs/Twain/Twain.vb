' Stand-in for Priore.Controls.Twain (TWAIN scanning component, outside code): one stand-in source;
' StartScan gives a blank white A4 page in Image.
Imports System.Drawing

Namespace Priore.Controls

    Public Class Twain
        Inherits System.ComponentModel.Component

        Public Property ShowInterface As Boolean = True
        Public Property ShowProgress As Boolean
        Public Property Resolution As Integer = 150
        Public Property SourceName As String = ""
        Public Property Image As Image

        Public Event ScanCompleted As EventHandler

        ''' <summary>Picks the one stand-in source.</summary>
        Public Function SelectSource() As Boolean
            SourceName = "TWAIN stand-in scanner"
            Return True
        End Function

        Public Sub StartScan()
            If SourceName = "" Then Throw New InvalidOperationException("No TWAIN source selected.")
            Dim dpi = If(Resolution > 0, Resolution, 150)
            Dim bmp As New Bitmap(CInt(8.27 * dpi), CInt(11.69 * dpi))
            bmp.SetResolution(dpi, dpi)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
            End Using
            Image = bmp
            RaiseEvent ScanCompleted(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
