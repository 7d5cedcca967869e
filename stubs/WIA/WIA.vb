' Stand-in for the WIA 2.0 COM library (Windows Image Acquisition, outside code): a device list with one
' stand-in scanner; a scan (Item.Transfer) gives a blank white page at the requested resolution.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace WIA

    Public Enum WiaDeviceType
        UnspecifiedDeviceType = 0
        ScannerDeviceType = 1
        CameraDeviceType = 2
        VideoDeviceType = 3
    End Enum

    Public Enum WiaImageIntent
        UnspecifiedIntent = 0
        ColorIntent = 1
        GrayscaleIntent = 2
        TextIntent = 4
    End Enum

    Public Class FormatID
        Public Const wiaFormatBMP As String = "{B96B3CAB-0728-11D3-9D7B-0000F81EF32E}"
        Public Const wiaFormatJPEG As String = "{B96B3CAE-0728-11D3-9D7B-0000F81EF32E}"
        Public Const wiaFormatPNG As String = "{B96B3CAF-0728-11D3-9D7B-0000F81EF32E}"
    End Class

    Public Class [Property]
        Public Property Name As String = ""
        Public Property PropertyID As Integer
        Public Property Value As Object
    End Class

    ''' <summary>A WIA collection: 1-based index, enumerable.</summary>
    Public Class WiaCollection(Of T)
        Implements IEnumerable(Of T)
        Protected ReadOnly List As New List(Of T)
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Sub Add(ByVal value As T)
            List.Add(value)
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return List.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class Properties
        Inherits WiaCollection(Of [Property])
        ''' <summary>By 1-based index (as in WIA), by name or by property ID text.</summary>
        Default Public ReadOnly Property Item(ByVal key As Object) As [Property]
            Get
                If TypeOf key Is Integer Then Return List(CInt(key) - 1)
                Dim k = CStr(key)
                ' An unknown name or ID adds a new empty property and returns it, whereas WIA's
                ' Properties collection raises an error for a property the item does not have.
                Dim p = List.FirstOrDefault(Function(x) x.Name = k OrElse x.PropertyID.ToString() = k)
                If p Is Nothing Then
                    p = New [Property] With {.Name = k}
                    Integer.TryParse(k, p.PropertyID)
                    Add(p)
                End If
                Return p
            End Get
        End Property
    End Class

    Public Class Vector
        Public Property BinaryData As Byte()
    End Class

    Public Class ImageFile
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property FileData As New Vector
        Public Property FormatID As String = WIA.FormatID.wiaFormatBMP

        Public Sub SaveFile(ByVal fileName As String)
            ' Overwrites an existing file, whereas WIA's SaveFile fails when the file already
            ' exists.
            File.WriteAllBytes(fileName, FileData.BinaryData)
        End Sub

        Public Function ToBitmap() As Bitmap
            Using ms As New MemoryStream(FileData.BinaryData)
                Return New Bitmap(Image.FromStream(ms))
            End Using
        End Function
    End Class

    Public Class Item
        Public ReadOnly Property Properties As New Properties
        Friend Dpi As Integer = 150

        ''' <summary>Scans a blank page at the resolution set in property 6147 (horizontal DPI), else 150.</summary>
        Public Function Transfer(Optional ByVal formatID As String = WIA.FormatID.wiaFormatBMP) As Object
            ' Only property 6147 is read, so 6148 (vertical resolution), the intent and the scan
            ' area have no effect here, whereas a WIA scanner item honours them.
            Dim res = Properties.FirstOrDefault(Function(p) p.PropertyID = 6147 AndAlso p.Value IsNot Nothing)
            Return Scanner.BlankPage(If(res Is Nothing, Dpi, Convert.ToInt32(res.Value)), formatID)
        End Function
    End Class

    Public Class Items
        Inherits WiaCollection(Of Item)
        Default Public ReadOnly Property Item(ByVal index As Object) As Item
            Get
                Return List(CInt(index) - 1)
            End Get
        End Property
    End Class

    Public Class Device
        Public Property DeviceID As String = ""
        Public Property Type As WiaDeviceType = WiaDeviceType.ScannerDeviceType
        Public ReadOnly Property Items As New Items
        Public ReadOnly Property Properties As New Properties
    End Class

    Public Class DeviceInfo
        Public Property DeviceID As String = ""
        Public Property Type As WiaDeviceType = WiaDeviceType.ScannerDeviceType
        Public ReadOnly Property Properties As New Properties

        Public Function Connect() As Device
            Return Scanner.Open(DeviceID)
        End Function
    End Class

    Public Class DeviceInfos
        Inherits WiaCollection(Of DeviceInfo)
        ''' <summary>By 1-based index or by device ID; an unknown ID throws ArgumentException.</summary>
        Default Public ReadOnly Property Item(ByVal index As Object) As DeviceInfo
            Get
                If TypeOf index Is Integer Then Return List(CInt(index) - 1)
                Dim d = List.FirstOrDefault(Function(x) x.DeviceID = CStr(index))
                If d Is Nothing Then Throw New ArgumentException("WIA device not found: " & CStr(index))
                Return d
            End Get
        End Property
    End Class

    Public Class DeviceManager
        Public ReadOnly Property DeviceInfos As DeviceInfos
            Get
                Dim l As New DeviceInfos
                Dim d As New DeviceInfo With {.DeviceID = Scanner.StandInID}
                d.Properties.Add(New [Property] With {.Name = "Name", .PropertyID = 7, .Value = Scanner.StandInName})
                l.Add(d)
                Return l
            End Get
        End Property
    End Class

    Public Class CommonDialog
        Public Function ShowSelectDevice(Optional ByVal deviceType As WiaDeviceType = WiaDeviceType.UnspecifiedDeviceType, Optional ByVal alwaysSelectDevice As Boolean = False, Optional ByVal cancelError As Boolean = False) As Device
            ' Shows no dialog and ignores all its arguments, whereas WIA lets the user pick a
            ' device.
            Return Scanner.Open(Scanner.StandInID)
        End Function

        Public Function ShowAcquireImage(Optional ByVal deviceType As WiaDeviceType = WiaDeviceType.ScannerDeviceType, Optional ByVal intent As WiaImageIntent = WiaImageIntent.UnspecifiedIntent, Optional ByVal bias As Integer = 0, Optional ByVal formatID As String = WIA.FormatID.wiaFormatBMP, Optional ByVal alwaysSelectDevice As Boolean = False, Optional ByVal useCommonUI As Boolean = True, Optional ByVal cancelError As Boolean = False) As ImageFile
            ' Shows no dialog either, ignores intent and bias, and always gives 150 DPI.
            Return Scanner.BlankPage(150, formatID)
        End Function
    End Class

    ''' <summary>The one stand-in scanner.</summary>
    Public NotInheritable Class Scanner
        Public Const StandInID As String = "{6BDD1FC6-810F-11D0-BEC7-08002BE2092F}\0000"
        Public Const StandInName As String = "WIA stand-in scanner"

        Public Shared Function Open(ByVal id As String) As Device
            If id <> StandInID Then Throw New ArgumentException("WIA device not found: " & id)
            Dim d As New Device With {.DeviceID = id}
            d.Properties.Add(New [Property] With {.Name = "Name", .PropertyID = 7, .Value = StandInName})
            d.Items.Add(New Item)
            Return d
        End Function

        ''' <summary>A blank white A4 page at dpi.</summary>
        Public Shared Function BlankPage(ByVal dpi As Integer, ByVal formatID As String) As ImageFile
            If dpi <= 0 Then dpi = 150
            Dim w = CInt(8.27 * dpi), h = CInt(11.69 * dpi)
            Using bmp As New Bitmap(w, h)
                bmp.SetResolution(dpi, dpi)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                End Using
                Using ms As New MemoryStream()
                    bmp.Save(ms, If(formatID = WIA.FormatID.wiaFormatJPEG, ImageFormat.Jpeg, If(formatID = WIA.FormatID.wiaFormatPNG, ImageFormat.Png, ImageFormat.Bmp)))
                    Return New ImageFile With {.Width = w, .Height = h, .FormatID = formatID, .FileData = New Vector With {.BinaryData = ms.ToArray()}}
                End Using
            End Using
        End Function
    End Class

End Namespace
