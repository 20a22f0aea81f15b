' Builds a thumbnail of a fixed height from either a file path or raw image bytes, and returns it
' BMP-encoded as a byte array. Both overloads scale the width to keep the source aspect ratio and
' call GDI+ GetThumbnailImage with a callback that never cancels. They then encode the result
' through a memory stream. On any load or scaling failure they show an error box and return
' Nothing, so callers must check for it.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.DateTime
Imports System.IO


Public Class cDBImage

    ' Creates a thumbnail from an image stored on disk
    Public Shared Function CreateThumbnailBytes(ByVal BitmapPath As String, Optional ByVal Height As Integer = 100) As Byte()

        Dim ThumbBytes() As Byte
        Dim myStream As MemoryStream
        Dim myThumb As Image
        Dim myImage As Bitmap
        Dim Width As Integer
        Dim Realtion As Single

        Try

            myImage = New Bitmap(BitmapPath, True)
            Width = myImage.Width
            Realtion = myImage.Height / myImage.Width
            ' Width follows the aspect ratio: an 800x600 source gives a ratio of 0.75, so a Height
            ' of 100 yields 100 / 0.75 = 133.3, stored as 133.
            Width = Height / Realtion

            ' Two half-turns cancel out, so the pixels end up in their original orientation.
            myImage.RotateFlip(RotateFlipType.Rotate180FlipNone)
            myImage.RotateFlip(RotateFlipType.Rotate180FlipNone)

            myThumb = myImage.GetThumbnailImage(Width, Height, New Image.GetThumbnailImageAbort(AddressOf ThumbNailAbort), Nothing)

        Catch ex As Exception
            If myImage IsNot Nothing Then myImage.Dispose()
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                                           ex.TargetSite.Name & vbCrLf & _
                   "Description: Can't complete the Thumbnail image" & vbCrLf & _
                   ex.Message, MsgBoxStyle.Critical, "Error")
            ' Returning here skips the encoding below, and only the partly loaded bitmap needs
            ' disposing.
            Return Nothing
        End Try

        myStream = New MemoryStream
        ' BMP output is uncompressed, so the returned array grows with width times height.
        myThumb.Save(myStream, ImageFormat.Bmp)

        ReDim ThumbBytes((myStream.Length - 1))
        ThumbBytes = myStream.ToArray()

        myImage.Dispose()
        myImage = Nothing
        myThumb.Dispose()
        myThumb = Nothing

        Return ThumbBytes

    End Function

    ' Creates a thumbnail from image bytes
    Public Shared Function CreateThumbnailBytes(ByVal BitmapBytes() As Byte, Optional ByVal Height As Integer = 100) As Byte()

        Dim ThumbBytes() As Byte
        Dim myStream As MemoryStream
        Dim myThumb As Image
        Dim myImage As Bitmap
        Dim Width As Integer
        Dim Realtion As Single

        Try

            ' Copying into a new Bitmap lets the decoded source be disposed at End Using while
            ' myImage stays usable.
            Using srcImage As Image = Bitmap.FromStream(New MemoryStream(BitmapBytes))
                myImage = New Bitmap(srcImage)
            End Using
            Width = myImage.Width
            Realtion = myImage.Height / myImage.Width
            Width = Height / Realtion

            myThumb = myImage.GetThumbnailImage(Width, Height, New Image.GetThumbnailImageAbort(AddressOf ThumbNailAbort), Nothing)

        Catch ex As Exception
            If myImage IsNot Nothing Then myImage.Dispose()
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                                           ex.TargetSite.Name & vbCrLf & _
                   "Description: Can't complete the Thumbnail image" & vbCrLf & _
                   ex.Message, MsgBoxStyle.Critical, "Error")
            Return Nothing
        End Try

        myStream = New MemoryStream
        myThumb.Save(myStream, ImageFormat.Bmp)

        ReDim ThumbBytes((myStream.Length - 1))
        ThumbBytes = myStream.ToArray()

        myImage.Dispose()
        myImage = Nothing
        myThumb.Dispose()
        myThumb = Nothing

        Return ThumbBytes


    End Function

    ''' <summary>
    ''' Having no Return, the function yields False, so GetThumbnailImage is never asked to stop
    ''' early.
    ''' </summary>
    Private Shared Function ThumbNailAbort() As Boolean
    End Function

End Class
