' Handles the main form's paint, slider and button events for zoom and ring size, and adds a
' median filter and the window state at startup. The zoom slider sets ZoomFactor and calls Zoom.
' The MZA slider sets Zsize as an offset from Zsize_MZA, then redraws the ring with DrawCir or
' DrawCirs2. ApplyMedianFilter puts its result in PictureBox1, whose Paint handler, shared with
' PictureBox3, overlays the file name.
Option Strict Off
Option Explicit On

Partial Public Class Main

    Inherits System.Windows.Forms.Form

    'Zsize của vùng kiểm tra ----------------------------
    'Zsize của MZA
    '-----------------------------------------------

    Private Sub PictureBox3_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox3.Paint, PictureBox1.Paint
        ' A new font and brush are made on every paint and disposed at the end, so none are held
        ' between repaints.
        Dim fnt1 As New Font("Arial", 14)
        Dim brsh1 As New SolidBrush(Color.OrangeRed)
        Dim textOrigin As PointF = New PointF()
        If ImageExplore = False Then
            textOrigin.X = 10
            textOrigin.Y = 10
            e.Graphics.DrawString(fileName_noPath, fnt1, brsh1, textOrigin)
        End If
        fnt1.Dispose()
        brsh1.Dispose()
    End Sub
    '<summary>
    'Dieu chinh toa do Zoom
    '</summary>

    Private Sub btnSaveZoom_EnabledChanged(sender As Object, e As EventArgs) Handles btnSaveZoom.EnabledChanged
        ' Swapping the background keeps the button's look in step with its Enabled state.
        If btnSaveZoom.Enabled = False Then
            btnSaveZoom.BackgroundImage = My.Resources.GreenButtonDisable
        Else
            btnSaveZoom.BackgroundImage = My.Resources.GreenButton
        End If
    End Sub

    Private Sub GTrackBar_Zoom_ValueChanged(sender As Object, e As EventArgs) Handles GTrackBar_Zoom.ValueChanged
        ' The slider holds tenths of a zoom step: a value of 25 gives ZoomFactor 2.5 and the label
        ' "2.5x". The label updates even while GroupBox_DZ is hidden, but Zoom runs only when it
        ' is shown.
        ZoomFactor = GTrackBar_Zoom.Value / 10
        lblZoomValue.Text = ZoomFactor & "x"
        If GroupBox_DZ.Visible Then
            Zoom()
            ' The four panning buttons are enabled only above 1x; at exactly 1x or below they are
            ' all disabled.
            If ZoomFactor > 1 Then
                btnZoomUp.Enabled = True
                btnZoomDown.Enabled = True
                btnZoomLeft.Enabled = True
                btnZoomRight.Enabled = True
            Else
                btnZoomUp.Enabled = False
                btnZoomDown.Enabled = False
                btnZoomLeft.Enabled = False
                btnZoomRight.Enabled = False
            End If

        End If
    End Sub

    Private Sub GTrackBar_MZA_ValueChanged(sender As Object, e As EventArgs) Handles GTrackBar_MZA.ValueChanged
        ' The slider value is an offset from Zsize_MZA: with Zsize_MZA at 50 and the slider at -5,
        ' Zsize becomes 45.
        Zsize = Zsize_MZA + GTrackBar_MZA.Value
        ' The drawing routine is chosen by whether the ring button's text equals the Zone resource
        ' string.
        If btnRing.Text = My.Resources.Zone Then
            DrawCir()
        Else
            DrawCirs2()
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReset.Click
        ' An offset of zero makes Zsize equal Zsize_MZA once the ValueChanged handler runs.
        GTrackBar_MZA.Value = 0
    End Sub

    Public Sub ApplyMedianFilter(ByVal iff As Image)
        Dim TempSlt As Integer
        Dim col As Color
        Dim TempVt(8) As Integer
        ' Works on a new Bitmap copy, so the image passed in is not modified. The filtered pixels
        ' go to a second copy, so every pixel is filtered from unfiltered neighbours.
        Dim TempBit As New Bitmap(iff)
        Dim OutBit As New Bitmap(iff)
        Dim x As Integer
        Dim y As Integer
        For x = 0 To TempBit.Width - 1
            For y = 0 To TempBit.Height - 1
                ' A neighbour outside the image counts as 0, which pulls values down along the
                ' edges.
                If (x - 1 >= 0) And (y - 1 >= 0) Then
                    col = TempBit.GetPixel(x - 1, y - 1)
                    TempVt(0) = col.R
                Else
                    TempVt(0) = 0
                End If
                If (y - 1 >= 0) And (x + 1) < TempBit.Width Then
                    col = TempBit.GetPixel(x + 1, y - 1)
                    TempVt(1) = col.R
                Else
                    TempVt(1) = 0
                End If
                If (y - 1) >= 0 Then
                    col = TempBit.GetPixel(x, y - 1)
                    TempVt(2) = col.R
                Else
                    TempVt(2) = 0
                End If
                If (x + 1) < TempBit.Width Then
                    col = TempBit.GetPixel(x + 1, y)
                    TempVt(3) = col.R
                Else
                    TempVt(3) = 0
                End If
                If (x - 1) >= 0 Then
                    col = TempBit.GetPixel(x - 1, y)
                    TempVt(4) = col.R
                Else
                    TempVt(4) = 0
                End If
                If (x - 1) >= 0 And (y + 1) < TempBit.Height Then
                    col = TempBit.GetPixel(x - 1, y + 1)
                    TempVt(5) = col.R
                Else
                    TempVt(5) = 0
                End If
                If (y + 1) < TempBit.Height Then
                    col = TempBit.GetPixel(x, y + 1)
                    TempVt(6) = col.R
                Else
                    TempVt(6) = 0
                End If
                If (x + 1) < TempBit.Width And (y + 1) < TempBit.Height Then
                    col = TempBit.GetPixel(x + 1, y + 1)
                    TempVt(7) = col.R
                Else
                    TempVt(7) = 0
                End If
                col = TempBit.GetPixel(x, y)
                TempVt(8) = col.R
                ' Only the red channel is sampled, and the output is grey. Sorting the nine values
                ' puts the median at index 4: for 0,0,3,5,7,9,12,200,255 it is 7, so a lone bright
                ' 255 is dropped.
                Array.Sort(TempVt)
                TempSlt = TempVt(4)
                OutBit.SetPixel(x, y, Color.FromArgb(TempSlt, TempSlt, TempSlt))
            Next
        Next
        TempBit.Dispose()
        ' OutBit is not disposed here because PictureBox1 keeps displaying it.
        PictureBox1.Image = OutBit
    End Sub
    
    Private Sub Main_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Reads the isZoomed key under application LVIC, section PARAS, from the store GetSetting
        ' uses, with a default of "0". Only "1" maximises the window; any other value leaves it
        ' normal.
        Dim s As String = GetSetting("LVIC", "PARAS", "isZoomed", "0")
        If s = "1" Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

End Class
