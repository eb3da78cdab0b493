' Converts the current working image into MyBmpArray, one byte per pixel, row first. The
' constructor only warns when a bitmap's size differs from the GLB dimensions, and keeps the
' bitmap only if it is 8-bit indexed or 24-bit RGB. LockBitmap copies Main.PictureBox3.Image or
' GLB.oImage, chosen by GLB.b200, locks the copy, reads its rows into ImageBytes and converts
' them.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Public Class BitmapBytes
    Public ImageBytes As Byte()
    Public RowSizeBytes As Integer
    Public Const PixelDataSize As Integer = 8

    ''' <summary>
    ''' Indexed by row, then column; LockBitmap fills every cell up to GLB.Bith1 and GLB.Bitw1.
    ''' </summary>
    Public MyBmpArray(GLB.Bith1, GLB.Bitw1) As Byte

    Private MyBmp As Bitmap

    Public Sub New(ByVal bm As Bitmap)
        ' A size mismatch only shows a message, and construction continues.
        If bm.Width <> GLB.Bitw Or bm.Height <> GLB.Bith Then
            MsgBox("Error: Wrong size of image!" & bm.Width & "x" & bm.Height)
        End If
        If bm.PixelFormat.ToString = "Format8bppIndexed" Or bm.PixelFormat.ToString = "Format24bppRgb" Then
            MyBmp = bm
        End If

    End Sub

    Public Sub LockBitmap()
        Dim MyBitmapData As BitmapData
        Dim r As New Rectangle(0, 0, GLB.Bitw, GLB.Bith)
        Dim bm As Bitmap = Nothing
        If GLB.b200 Then
            bm = New Bitmap(Main.PictureBox3.Image)
        Else
            bm = New Bitmap(GLB.oImage)
        End If
        Try
            If bm.PixelFormat.ToString = "Format8bppIndexed" Then
                MyBitmapData = bm.LockBits(r, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format8bppIndexed)
            Else
                MyBitmapData = bm.LockBits(r, Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
            End If
            MyBitmapData.Stride = Math.Abs(MyBitmapData.Stride)
            ' Row i starts at byte i times this padded row length, not at i times the pixel width.
            Me.RowSizeBytes = Math.Abs(MyBitmapData.Stride)

            Dim ByteCount As Int32 = Math.Abs(MyBitmapData.Stride) * MyBitmapData.Height
            ReDim Me.ImageBytes(ByteCount)
            Marshal.Copy(MyBitmapData.Scan0, Me.ImageBytes, 0, ByteCount)
            Dim i As Integer, j As Integer, temp As Int32
            If bm.PixelFormat.ToString = "Format8bppIndexed" Then
                For i = 0 To GLB.Bith1
                    temp = i * Me.RowSizeBytes 'This calculation was done before the inner loop because it is loop invariant
                    For j = 0 To GLB.Bitw1
                        ' Indexed data is copied byte for byte as the palette index.
                        Me.MyBmpArray(i, j) = Me.ImageBytes(temp)
                        temp += 1
                    Next
                Next
            Else
                For i = 0 To GLB.Bith1
                    temp = i * Me.RowSizeBytes 'This calculation was done before the inner loop because it is loop invariant
                    For j = 0 To GLB.Bitw1
                        ' For example, channel bytes 30, 60 and 90 sum to 180, times 0.333 gives
                        ' 59.94, and CByte rounds that to 60.
                        Me.MyBmpArray(i, j) = CByte(0.333 * (CInt(Me.ImageBytes(temp)) + Me.ImageBytes(temp + 1) + Me.ImageBytes(temp + 2)))
                        temp += 3
                    Next
                Next
            End If

        Finally
            If Not (bm Is Nothing) Then
                ' If LockBits throws, MyBitmapData stays Nothing and the unlock is skipped, but
                ' the copy is still disposed.
                If Not (MyBitmapData Is Nothing) Then bm.UnlockBits(MyBitmapData)
                bm.Dispose()
            End If
        End Try
    End Sub

End Class
