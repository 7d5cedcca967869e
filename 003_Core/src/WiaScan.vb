' Acquires page images from scanners and prepares them for storage. GetWIA_ID shows the WIA device
' picker and returns the chosen ID, which ScanImageviaWIA then connects to and scans as a BMP into
' a Bitmap. ScanImageviaTWAIN is an alternative path through a TWAIN control. The JPEG helpers
' re-encode an image at a given quality and reload it from memory, and SaveToPDF adds an image,
' scaled to the page, to an iTextSharp document. Failures are swallowed: the functions return
' Nothing, a marker string or an unsuccessful ScanImageRT instead of throwing.
Imports System.Runtime.InteropServices
Imports WIA
Module WiaScan
    ''' <summary>
    ''' ScanImageviaWIA sends these values to the scan item as plain integers.
    ''' </summary>
    Public Enum colormode
        ScanRGB = 1
        ScanGray = 2
        ScanBW = 4
    End Enum

    Public Class WiaScancl

        Public Shared Function GetWIA_ID() As String
            Try
                Dim oDevice As WIA.Device = Nothing
                Dim oDialog As New WIA.CommonDialog
                ' oDevice is always Nothing at this point, so the picker dialog is always shown.
                If oDevice Is Nothing Then
                    oDevice = oDialog.ShowSelectDevice(WiaDeviceType.ScannerDeviceType)
                End If
                ' Any exception during selection returns the marker string instead of an ID, so
                ' callers must check for that string.
                Return oDevice.DeviceID.ToString 'zjisteni ID
            Catch
                Return "Chyba !!!"
            End Try
        End Function

        '''<summary>
        '''Scans one page on the WIA device DeviceID at DPI in the colour mode. success is True when an
        '''image came back (img holds it) and False on any failure, so callers check it first.
        '''</summary>
        Public Shared Function ScanImageviaWIA(ByVal DeviceID As String, ByVal DPI As Integer, ByVal Mode As colormode) As ScanImageRT
            Dim Result As New ScanImageRT
            Result.success = False
            Try
                Dim oManager As New WIA.DeviceManager
                Dim oDevice As WIA.Device = oManager.DeviceInfos(DeviceID).Connect
                ' WIA collections are one-based, so Items(1) is the device's first item.
                Dim oItem As WIA.Item = oDevice.Items(1)
                oItem.Properties("6146").Value = CInt(Mode) 'barevny rezim
                oItem.Properties("6147").Value = DPI 'horizontalni rozliseni
                oItem.Properties("6148").Value = DPI 'vertikalni rozliseni
                Dim oImage As WIA.ImageFile = CType(oItem.Transfer(WIA.FormatID.wiaFormatBMP), WIA.ImageFile)
                Dim Data As Byte() = CType(oImage.FileData.BinaryData, Byte())
                Using ms As New System.IO.MemoryStream(Data)
                    ' The new Bitmap copies the decoded image, so it no longer depends on ms,
                    ' which Using disposes right after.
                    Result.img = New Bitmap(Image.FromStream(ms))
                End Using
                Result.success = True
            Catch
                Result.img = Nothing
                Result.success = False
            End Try
            Return Result
        End Function

        Public Structure ScanImageRT
            Public img As Bitmap
            Public success As Boolean
        End Structure

        Public Shared Function ScanImageviaTWAIN(ByVal tw As Priore.Controls.Twain) As Image
            Try
                MsgBox("Twain 2")
                tw.SelectSource()
                tw.ShowInterface = False
                tw.ShowProgress = True
                tw.StartScan()
                Return tw.Image
            Catch
                Return Nothing
            End Try
        End Function


        Public Shared Function ConvertAndCompressBitmap(ByVal obrazforconvert As Bitmap, ByVal kvalitakomprese As Integer) As Image
            Try
                Dim codec As Imaging.ImageCodecInfo
                Dim jgpEncoder2() = Imaging.ImageCodecInfo.GetImageEncoders
                Dim imgData As Bitmap

                Dim jgpEncoder As System.Drawing.Imaging.ImageCodecInfo = Nothing
                imgData = obrazforconvert

                Dim encoderParams As System.Drawing.Imaging.EncoderParameters
                Dim ms As System.IO.MemoryStream
                Dim newimgjpg As Image = Nothing
                ' The loop keeps the last JPEG encoder it finds. If none matches, the Save below
                ' fails and the Catch returns Nothing.
                For Each codec In jgpEncoder2
                    If codec.MimeType = "image/jpeg" Then
                        jgpEncoder = codec
                    End If
                Next
                encoderParams = New System.Drawing.Imaging.EncoderParameters

                encoderParams.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, kvalitakomprese)
                ms = New System.IO.MemoryStream
                imgData.Save(ms, jgpEncoder, encoderParams)
                ' The stream is rewound so that FromStream decodes from the first byte.
                ms.Position = 0

                ' ms is left open because an image loaded from a stream keeps reading from that
                ' stream.
                newimgjpg = Image.FromStream(ms)

                Return newimgjpg
            Catch
                Return Nothing
            End Try


        End Function


        Public Shared Function CompressImage(ByVal obrazforconvert As Image, ByVal kvalitakomprese As Integer) As Image
            Try
                Dim codec As Imaging.ImageCodecInfo
                Dim jgpEncoder2() = Imaging.ImageCodecInfo.GetImageEncoders
                Dim imgData As Image

                Dim jgpEncoder As System.Drawing.Imaging.ImageCodecInfo = Nothing
                imgData = obrazforconvert

                Dim encoderParams As System.Drawing.Imaging.EncoderParameters
                Dim ms As System.IO.MemoryStream
                Dim newimgjpg As Image = Nothing
                For Each codec In jgpEncoder2
                    If codec.MimeType = "image/jpeg" Then
                        jgpEncoder = codec
                    End If
                Next
                encoderParams = New System.Drawing.Imaging.EncoderParameters

                encoderParams.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, kvalitakomprese)
                ms = New System.IO.MemoryStream
                imgData.Save(ms, jgpEncoder, encoderParams)
                ms.Position = 0

                newimgjpg = Image.FromStream(ms)

                Return newimgjpg
            Catch
                ' Unlike ConvertAndCompressBitmap, this shows the error text before returning
                ' Nothing.
                MsgBox(Err.Description.ToString)
                Return Nothing

            End Try


        End Function


        Public Shared Sub SaveToPDF(ByVal obrazforsave As Image, ByVal doc As iTextSharp.text.Document)
            Try
                Dim scanImg As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(CType(New System.Drawing.ImageConverter().ConvertTo(obrazforsave, GetType(Byte())), Byte()))


                scanImg.Alignment = iTextSharp.text.Image.ALIGN_CENTER
                ' ScaleToFit keeps the aspect ratio and fits the image within the page less 10
                ' points in each dimension.
                scanImg.ScaleToFit(doc.PageSize.Width - 10, doc.PageSize.Height - 10)

                ' If adding fails, the exception is ignored: the image is simply missing from the
                ' document and no error reaches the caller.
                doc.Add(scanImg)

            Catch ex As Exception

            End Try
        End Sub



    End Class
End Module
