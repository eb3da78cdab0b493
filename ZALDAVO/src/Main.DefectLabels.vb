' Labels connected defect pixels by recursive flood fill, sorts each defect into a ring zone
' around the calibrated centre, and shows a hovered defect's size and zone on the status bar.
' PSize fills imed1 with label numbers and marks pixels done in imed0. The mouse handler later
' reads imed1 to look up iZSD, iDia and iWidth for a label. During calibration the mouse moves the
' centre instead, and CaliExit leaves that mode.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.IO.Ports

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    '***** Ring related

    Private Function PSize(ByVal x As Integer, ByVal y As Integer, ByVal k As Integer) As Integer
        ' Radii scale with rc. For rc=125 they are 25, 120, 130 and 250 pixels, compared as
        ' squared distances to avoid square roots.
        Dim R1 As Integer = Int(rc * 25 / 125)
        Dim R2 As Integer = Int(rc * 120 / 125)
        Dim R3 As Integer = Int(rc * 130 / 125)
        Dim R4 As Integer = Int(rc * 250 / 125)
        Dim r1_2 As Integer = R1 * R1
        Dim r2_2 As Integer = R2 * R2
        Dim r3_2 As Integer = R3 * R3
        Dim r4_2 As Integer = R4 * R4
        iP = iP + 1


        Dim TmpA As Integer
        Dim m, n As Integer
        If iP > 1000 Then

        Else
            ' x is the row in 0..479 and y the column in 0..639, matching the 640x480 image.
            If x < 0 Or x > 479 Or y < 0 Or y > 639 Then
                Return 0
            End If
            If imed0(x, y) = 1 Then
                Return 0
            End If

            TmpA = (x - xc) ^ 2 + (y - yc) ^ 2

            If GLB.MMode = MeasMode.MM Then
                R1 = Int(rc * 65 / 125)
                r1_2 = R1 * R1
            End If

            ' A region's zone is sticky. Once a pixel sets 1, later pixels only change it through
            ' the 5 case. For rc=125, a pixel at distance 100 gives 10000 < 14400, so zone 2
            ' unless it is already 1.
            If TmpA < r1_2 Then iZSD(k, 1) = 1
            If TmpA < r2_2 Then
                If iZSD(k, 1) <> 1 Then iZSD(k, 1) = 2
            End If
            If TmpA > r3_2 And TmpA < r4_2 Then
                If iZSD(k, 1) = 2 Then
                    iZSD(k, 1) = 2
                Else
                    iZSD(k, 1) = 3
                End If
            End If
            If TmpA > r4_2 Then
                If iZSD(k, 1) <> 3 Then iZSD(k, 1) = 4
            End If
            If TmpA <= r3_2 And TmpA >= r2_2 Then iZSD(k, 1) = 5


            ' Records the coordinates of the region's extreme pixels. Xmin, Xmax, Ymin and Ymax
            ' are shared fields and are not reset here.
            If x < Xmin Then
                Xmin = x
                iXY(k, 1) = x
                iXY(k, 2) = y
            End If
            If x > Xmax Then
                Xmax = x
                iXY(k, 3) = x
                iXY(k, 4) = y
            End If
            If y < Ymin Then
                Ymin = y
                iXY(k, 5) = x
                iXY(k, 6) = y
            End If
            If y > Ymax Then
                Ymax = y
                iXY(k, 7) = x
                iXY(k, 8) = y
            End If


            ' 每一次運算 k代表其編號  
            imed1(x, y) = k   '中間那個數字 為lable資料 
            imed0(x, y) = 1
            ' P starts at 1 for this pixel. The m=0,n=0 call adds 0 because imed0 is already set.
            Dim P As Integer = 1
            For m = -1 To 1
                For n = -1 To 1
                    P = P + PSize(x + m, y + n, k)
                Next n
            Next m


            Return P
        End If


    End Function
    Private Sub PictureBox1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        Dim mpX, mpY As Single
        Dim n As Integer
        Dim mpXY As Single
        Dim mpZoneS As String
        ' A single scale factor maps both mouse axes to the 640-pixel image width. The mouse Y
        ' becomes the row (xc) and X the column (yc).
        mpX = 640 / (PictureBox1.Width)
        mpXY = eventArgs.X * mpX
        mpY = eventArgs.Y * mpX
        If GLB.bCali And bMouse Then
            xc = mpY
            xc0 = xc
            yc = mpXY
            yc0 = yc

            DrawCir()

            btnRing.Text = My.Resources.Zone

        ElseIf GLB.HLite > 0 And GLB.bDog Then


            If bCount And mpXY < 640 And mpY < 480 And mpXY > 0 And mpY > 0 = True Then
                ' imed1 holds 0 where no label was written, so n > 0 means the cursor is over a
                ' labelled defect.
                n = imed1(mpY, mpXY)
                If n > 0 Then
                    If iZSD(n, 1) = 1 Then
                        mpZoneS = "A"
                    ElseIf iZSD(n, 1) = 2 Then
                        mpZoneS = "B"
                    ElseIf iZSD(n, 1) = 3 Then
                        mpZoneS = "D"
                    Else
                        mpZoneS = "C"
                    End If

                    ToolStripStatusLabel0.Text = My.Resources.Diameter & iDia(n) & "µm " & My.Resources.Width & iWidth(n) & "µm " & My.Resources.Zone & "=" & mpZoneS
                Else
                    If GLB.fileName_noPath = My.Resources.Frozen Then
                        ToolStripStatusLabel0.Text = My.Resources.FrozenImage
                    Else
                        ToolStripStatusLabel0.Text = My.Resources.LastSaved & " " & GLB.fileName0
                    End If

                End If
            End If
        End If
    End Sub

    Sub sleep(ByVal mmsec As Integer)

        Dim T As Double
        ' Busy-waits on VB.Timer, which counts seconds since midnight.
        T = VB.Timer + mmsec * 0.001
        Do Until (VB.Timer >= T)
            Try
            Catch ex As Exception

            End Try
        Loop

    End Sub

    Public Sub CaliExit()
        GLB.bCali = False
        PictureBox1.Visible = False
        ToolStripStatusLabel0.Text = My.Resources.LiveImage
        GLB.ImageFroze = False
        GLB.AnalyzeOnFrozen = False
        btnRing.Text = My.Resources.Zone
        ' Pauses 100 ms after the flags are cleared.
        sleep(100)

    End Sub

End Class
