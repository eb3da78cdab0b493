' Finds the centre and radius of a bright ring in a captured 640×480 video frame and marks it on
' screen. Cali takes a snapshot. Depending on GLB.b200 it either rescales the snapshot and runs
' FindC1 through Enlarge, or runs Edge and then CirLocated1. CirLocated1 falls back to FindC
' whenever it sets an error code, and DrawCir then draws a circle sized from Zsize around (Xc,
' Yc). All of these routines share form-level state: the pixel arrays imed, imed0 and imedt, the
' centre Xc/Yc (the same variables as xc/yc, because Visual Basic ignores case), rc and Zsize. In
' every array the first index, like Xc, is the row (0–479), and the second, like Yc, is the column
' (0–639).
Imports System.IO.Ports
Imports gTrackBar
Imports System.Security.Permissions

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on imed, which the code treats as 0/1 pixels. Rows and columns that hold too many lit
    ''' pixels are set aside. Each remaining pair of lit pixels on a line votes for its midpoint,
    ''' which gives the centre (xc, yc). The radius comes from where the ring crosses lines through
    ''' that centre. On every failure it sets GLB.ErrCode and hands over to FindC.
    ''' </summary>
    Private Sub CirLocated1()
        '定位白光PSD中心
        Const lMedium As Double = 0.02              '光通能量占图像全部能量的中值
        ' Expected ring radius in pixels. The crossing search below only looks in bands from 130
        ' down to 80 pixels on either side of the centre.
        Const lWideLine As Integer = 130            '梢宽线
        Const lVar As Double = 0.02                 '频率变化率
        Const lThrasholdBlack1 As Integer = 40      '梢暗元素判别的能量差
        Const lThrasholdColorH As Integer = 2       '区分彩色边缘的最低行能量差
        Const lThrasholdColorV As Integer = 2       '区分彩色边缘的最低行能量差
        Const lWidthCValue As Double = 0.05         '梢色带底部线宽
        Const lThrasholdColor As Integer = 40       '彩色带底部线元素最低能量


        Dim Line_Black, Column_Black As Integer     '梢亮的行所含的暗元素数目

        Dim arHStartX(,) As Integer                 '光线弧底部右点横坐标
        Dim arHStartY(,) As Integer                 '光线弧底部右点纵坐标
        Dim arHEndX(,) As Integer                   '光线弧底部左点横坐标
        Dim arHEndY(,) As Integer                   '光线弧底部左点纵坐标
        Dim arVStartX(,) As Integer                 '光线弧侧右点横坐标
        Dim arVStartY(,) As Integer                 '光线弧侧右点纵坐标
        Dim arVEndX(,) As Integer                   '光线弧侧左点横坐标
        Dim arVEndY(,) As Integer                   '光线弧侧左点纵坐标
        Dim arBlack(480) As Boolean                 '如果元素数大及经网值的像素为暗
        Dim arBlack_V(640) As Boolean               '如果元素数大及经网值的像素为暗
        Dim arBottom_Y() As Integer
        Dim arBottom_X() As Integer

        Dim TotalEnergy, TotalEnergyLine, TotalEnergyColumn As Integer      '整幅图象的总能量

        Dim ic, jc, kc, nc, mc As Integer           '循环变量
        Dim Freq As Double                            '分母
        Dim rPi, rR, ri As Double                      '角度　半径
        Dim i, j, ii, jj, k, n As Integer           '循环变量
        Dim rn As Long                              '网值元素频率
        Dim rhCount As Integer                      '水平光弧元素数目
        Dim rvCount As Integer                      '垂直光弧频率
        Dim rMaxVCount As Integer                   '垂直元素数目最大值
        Dim rvcMax As Integer                       '垂直元素频率最大值
        Dim rVerCount As Integer                    '垂直元素数目
        Dim rLineCount As Integer                   '水平元素数目
        Dim rHorCount As Integer                    '水平元素频率
        Dim rMaxHCount As Integer                   '水平元素数目最大值
        Dim rhcMax As Integer                       '水平元素频率最大值
        Dim rHLine As Integer                       '水平基线横坐标
        Dim rVLine As Integer                       '垂直基线纵坐标
        Dim rLineR As Integer                       '缩小的水平基线下标
        Dim rColR As Integer                        '缩小的垂直基线下标
        Dim rLine(500) As Integer                   '水平行的频率数
        Dim rColumn(640) As Integer                 '垂直行的频率数
        Dim dHCount As Integer                      '水平光弧元素数目
        Dim dVCount As Integer                      '垂直光弧元素数目
        Dim rHColor(640) As Integer                 '水平梢彩线的能量数
        Dim rVColor(480) As Integer                 '垂直梢彩线的能量数
        Dim rthcMax As Integer                      '彩线最大值
        Dim rtvcMax As Integer                      '彩线最大值

        TotalEnergy = 0
        ' Sums each row. arBlack(row) becomes True when the row holds at least lThrasholdBlack1
        ' lit pixels, and such rows are excluded from the column voting below.
        For jc = GLB.xStart To 479
            TotalEnergyLine = 0
            For ii = GLB.yStart To 639
                TotalEnergyLine = TotalEnergyLine + imed(jc, ii)
            Next
            TotalEnergy = TotalEnergy + TotalEnergyLine
            arBlack(jc) = TotalEnergyLine >= lThrasholdBlack1
        Next  '}求梢亮的行数

        ' Zero total energy gives code 31. Otherwise the mean over the full 640×480 frame is
        ' tested: for example, a total of 6144 gives 6144/307200 = 0.02, which is too bright and
        ' gives code 32.
        If TotalEnergy = 0 Then
            '没有梢亮
            GLB.ErrCode = 31
            FindC() : Exit Sub
        ElseIf TotalEnergy / (640 * 480) >= lMedium Then
            '整副图象亮度过亮
            GLB.ErrCode = 32
            FindC() : Exit Sub
        End If


        '{求梢亮的垂直行中的暗像素数
        For jc = GLB.yStart To 639
            ' Column sums, used the same way as the row sums to flag columns through arBlack_V.
            Column_Black = 0
            For kc = GLB.xStart To 479
                Column_Black = Column_Black + imed(kc, jc)
            Next
            arBlack_V(jc) = Column_Black >= lThrasholdBlack1

        Next
        '求梢亮的垂直行数
        '求梢亮的水平行中的暗像素数
        For jj = GLB.xStart To 479
            ' For each row, lists the columns of lit pixels that are not in flagged columns. Every
            ' pair then votes for its midpoint column.
            rLineCount = 0
            For ic = GLB.yStart To 639
                If imed(jj, ic) = 1 And arBlack_V(ic) = False Then
                    rColumn(rLineCount) = ic : rLineCount = rLineCount + 1
                End If
            Next
            ' With fewer than two points there is no pair to vote with, so the row is skipped.
            If rLineCount <= 1 Then GoTo Lab311
            For i = 0 To rLineCount - 2
                For j = i + 1 To rLineCount - 1
                    ' For example, columns 200 and 400 give midpoint 300, which adds votes to 299,
                    ' 300 and 301. Midpoints are limited to 91–547 so the ±1 neighbours stay
                    ' inside the array.
                    rHorCount = Int((rColumn(i) + rColumn(j)) / 2)
                    If rHorCount > 90 And rHorCount < 548 Then
                        rHColor(rHorCount) = rHColor(rHorCount) + 1
                        rHColor(rHorCount - 1) = rHColor(rHorCount - 1) + 1
                        rHColor(rHorCount + 1) = rHColor(rHorCount + 1) + 1
                    End If
                Next
            Next
            '求出所有平行点的中点值及其频数
            '求出中不同中点的频数
Lab311:
        Next  '}求基曜的垂直方向

        '{求光线弧的水平方向
        For ii = GLB.yStart To 639
            ' Same voting down each column, over rows that are not flagged. Midpoint rows are
            ' limited to 91–387.
            rvCount = 0
            For jj = GLB.xStart To 479
                If imed(jj, ii) = 1 And arBlack(jj) = False Then
                    rLine(rvCount) = jj : rvCount = rvCount + 1
                End If

            Next
            If rvCount <= 1 Then GoTo Lab312

            For i = 0 To rvCount - 2
                For j = i + 1 To rvCount - 1
                    rVerCount = Int((rLine(i) + rLine(j)) / 2)
                    If rVerCount > 90 And rVerCount < 388 Then
                        rVColor(rVerCount) = rVColor(rVerCount) + 1
                        rVColor(rVerCount - 1) = rVColor(rVerCount - 1) + 1
                        rVColor(rVerCount + 1) = rVColor(rVerCount + 1) + 1

                    End If
                Next
            Next  '求出所有平行点的中点值及其频数
Lab312:
        Next

        '求出中不同中点的频数
        '}求基线的水平方向

        For jj = GLB.xStart To 389
            ' xc becomes the row with the most votes and yc the column with the most votes. The
            ' strict comparison keeps the first index among ties.
            If rVColor(jj) > rthcMax Then rthcMax = rVColor(jj) : xc = jj
        Next

        For ii = GLB.yStart To 549
            If rHColor(ii) > rtvcMax Then rtvcMax = rHColor(ii) : yc = ii
        Next
        ' Both peaks need at least 40 votes. A weaker peak means the ring is too short to trust.
        If rthcMax < 40 Or rtvcMax < 40 Then
            '色带过短
            GLB.ErrCode = 35
            FindC() : Exit Sub
        End If


        'At this point more accurately defines the center of the opt radiation laser
        '{精确定位光点的中心
        Dim DgX As Integer
        Dim DgY As Integer
        Dim PCX As Integer
        Dim PCY As Integer
        Dim y, x As Integer
        Dim iRC, iRL As Integer         '小框中光点半径
        Dim HaveRC As Boolean
        Dim HaveRL As Boolean
        Dim ry, R As Integer
        PCX = 0 : PCY = 0

        DgX = 0 : DgY = 0
        Dim ColorLine As Integer
        Dim ColorCol As Integer

        ' Starts the crossing scan 40 columns before GLB.yStart, or at column 1 when yStart is
        ' below 42.
        If GLB.yStart < 42 Then GLB.yStart1 = 1 Else GLB.yStart1 = GLB.yStart - (640 - 600)
        ' Walks along row xc. Lit pixels in the band left of yc are summed into PCY and those in
        ' the band right of yc into PCX.
        For ry = GLB.yStart1 To 639
            If imed(xc, ry) = 1 Then
                '色带在左侧且在色带水平方向延长线上
                If ry > yc - lWideLine And ry < yc - lWideLine + 50 Then
                    PCY = PCY + ry : ColorLine = ColorLine + 1
                    '色带在右侧且在色带水平方向延长线上
                ElseIf ry > yc + lWideLine - 50 And ry < yc + lWideLine Then
                    PCX = PCX + ry : ColorCol = ColorCol + 1
                End If
            End If
        Next

        If ColorLine <> 0 And ColorCol <> 0 Then
            ' Radius is half the distance between the mean right and mean left crossing. For
            ' example, a mean of 450 and a mean of 250 give (450 − 250)/2 = 100.
            rHLine = Math.Round((PCX / ColorCol - PCY / ColorLine) / 2)
        Else
            '{精确定位光点的中心
            i = 0 : j = 0 : n = 1
            ' If one side had no crossings, does the same scan down column yc over rows 1–479. If
            ' that also leaves a side empty, the code is 36.
            Do
                If imed(n, yc) = 1 Then
                    If n > xc - lWideLine And n < xc - lWideLine + 50 Then
                        DgY = DgY + n : i = i + 1
                    ElseIf n > xc + lWideLine - 50 And n < xc + lWideLine Then
                        DgX = DgX + n : j = j + 1
                    End If
                End If
                n = n + 1
            Loop Until n > 480 - 1
            '//精确定位光点的中心


            If i <> 0 And j <> 0 Then
                rHLine = Math.Round((DgX / j - DgY / i) / 2)
            Else
                GLB.ErrCode = 36
                FindC() : Exit Sub
            End If
        End If

        imax = 0
        rPi = 3.1415926535
        ' Tries five radii around rHLine. For each it counts lit pixels at 360 points one degree
        ' apart around (Xc+1, Yc+1), skipping points outside the frame. The radius with the
        ' highest count wins, and ties keep the smallest.
        For R = rHLine - 2 To rHLine + 2
            i = 0
            For ii = 0 To 359
                j = Xc + Math.Round(R * Math.Sin(2 * rPi * ii / 360)) + 1
                k = Yc + Math.Round(R * Math.Cos(2 * rPi * ii / 360)) + 1
                If j >= 0 And j <= 479 And k >= 0 And k <= 639 Then i = i + imed(j, k)
            Next
            If i > imax Then imax = i : rc = R ' 曲面元素数环
        Next

        ' A best ring with fewer than 200 lit samples gives code 37. FindC then replaces the
        ' centre and Zsize, and rc too. Otherwise Zsize is the diameter.
        If imax < 200 Then
            GLB.ErrCode = 37
            FindC()
        Else
            Zsize = rc * 2
        End If
    End Sub

    ''' <summary>
    ''' Fallback centre finder working on imed0. It uses a fixed Zsize of 240 or 180, so rc is 120
    ''' or 90.
    ''' </summary>
    Private Sub FindC()

        Dim SquareSize As Integer
        Dim x2m, y2m As Integer
        Dim bstY, bstX As Integer
        Dim i, j, k, n, m As Integer
        Dim x, y As Integer
        Dim imin As Long, it As Long
        Dim bx(0 To 480), by(0 To 640) As Integer
        Dim bx1(0 To 480), by1(0 To 640) As Integer
        Dim bx2(0 To 480), by2(0 To 640) As Integer
        Dim v200_cx1, v200_cx2, v200_cy1, v200_cy2 As Integer

        If GLB.b200 = True Then
            Zsize = 240
        Else
            Zsize = 180
        End If

        rc = Math.Round(Zsize / 2)

        If GLB.b200 = True Then

            '//////////////////////////////////////////////
            '求圆环的外切矩形，并求出圆环的中心坐标

            '维纳沫中行能量总和最大值
            For j = 5 To 475
                bx(j) = imed0(j, 320)
            Next
            For j = 5 To 635
                by(j) = imed0(240, j)
            Next

            For j = 50 To 170 '中点(170+50)/2=110
                bx1(j) = bx(j - 2) + bx(j - 1) + bx(j) + bx(j + 1) + bx(j + 2)
            Next

            For j = 55 To 165
                bx2(j) = Math.Abs(bx1(j - 1) - bx1(j + 1)) '包含上下行能量
            Next
            imin = 0
            ' Strongest edge in rows 55–165. The ascending scan with a strict comparison keeps the
            ' first row among ties.
            For j = 55 To 165
                If bx2(j) > imin Then k = j : imin = bx2(j) '求最大差频率及所在行的号码
            Next
            For j = 310 To 430 '中点(310+430)/2=370
                bx1(j) = bx(j - 2) + bx(j - 1) + bx(j) + bx(j + 1) + bx(j + 2)
            Next
            For j = 315 To 425
                bx2(j) = Math.Abs(bx1(j - 1) - bx1(j + 1)) '包含上下行能量
            Next
            imin = 0
            ' Strongest edge in rows 315–425. Scanning downward means ties keep the highest row.
            For j = 425 To 315 Step -1
                If bx2(j) > imin Then n = j : imin = bx2(j) '求最大差频率及所在行的号码
            Next

            For j = 50 To 250
                by1(j) = by(j - 2) + by(j - 1) + by(j) + by(j + 1) + by(j + 2)
            Next
            For j = 55 To 245
                by2(j) = Math.Abs(by1(j - 1) - by1(j + 1)) '包含上下行能量
            Next
            imin = 0
            For j = 55 To 245  '中不找亮度点
                If by2(j) > imin Then x2m = j : imin = by2(j) '求最大差频率及所在行的号码
            Next
            For j = 390 To 590
                by1(j) = by(j - 2) + by(j - 1) + by(j) + by(j + 1) + by(j + 2)
            Next
            For j = 395 To 585
                by2(j) = Math.Abs(by1(j - 1) - by1(j + 1)) '包含上下行能量
            Next
            imin = 0
            For j = 585 To 395 Step -1
                If by2(j) > imin Then y2m = j : imin = by2(j) '求最大差频率及所在行的号码
            Next

            ' The centre is the midpoint of the two edges on each axis. For example, edges at rows
            ' 110 and 370 give Xc = 240.
            Xc = Math.Round((k + n) / 2)
            Yc = Math.Round((x2m + y2m) / 2)
        Else
            '基曜定位光点中心
            SquareSize = Zsize - 5
            imin = 100000000
            ' Slides a 175-pixel square in steps of 10 and keeps the top-left corner whose pixel
            ' sum is lowest, i.e. the darkest square.
            For i = GLB.yStart To 639 - SquareSize - 50 Step 10       '用以求出梢亮最大的行数
                For j = GLB.xStart To 479 - SquareSize - 50 Step 10
                    it = 0
                    For y = i To i + SquareSize - 1
                        For x = j To j + SquareSize - 1
                            it = it + imed0(x, y)
                        Next
                    Next
                    If it < imin Then imin = it : bstX = j : bstY = i

                Next
            Next

            '定位白光PSD中心
            imin = 100000000
            ' Tests a 5×5 grid of centres around that square's centre. Each centre is scored by
            ' summing imed0 over rings of radius rc−5 to rc at 180 angles 2 degrees apart, and the
            ' darkest ring sets Xc and Yc.
            For j = bstX + rc - 2 To bstX + rc + 2         'can level
                For i = bstY + rc - 2 To bstY + rc + 2     'and vertical accuracy 1/2 pixel
                    it = 0
                    For n = rc - 5 To rc
                        For m = 1 To 180 '弧度
                            x = j + Math.Round(n * Math.Sin(2 * Math.PI * m / 180))
                            y = i + Math.Round(n * Math.Cos(2 * Math.PI * m / 180))
                            If x > 0 And y > 0 And x < 480 And y < 640 Then it = it + imed0(x, y)
                        Next
                    Next
                    If it < imin Then imin = it : Xc = j : Yc = i
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Centre finder for the zoomed image in imedt. It finds the darkest 120-pixel square, then
    ''' nudges the square's centre according to the brightness imbalance on opposite sides.
    ''' </summary>
    Private Sub FindC1()
        Dim bx1, bx2, by1, by2, bx3, by3, bx4, by4, k, j, i As Integer
        Dim imin As Long, it As Long
        Dim x, y, x1, x2, y1, y2 As Integer
        Dim x4, y4, x4m, x3, x3m, y4m, y3, y3m As Integer
        Dim n, m As Integer
        Dim bstX, bstY As Integer
        Dim RedLine, RedCol, RedWideCol, RedWideLine As Integer
        Dim sum1, sum2, sum As Double
        n = 120
        If GLB.b200 = True Then
            x2 = GLB.lx - n - 5
            y2 = GLB.ly - n - 5
            x1 = GLB.lx + 5
            y1 = GLB.ly + 5
        Else
            x2 = 100
            y2 = 100
            x1 = 280
            y1 = 440
        End If
        ' These assignments override both branches above, so the coarse search always covers rows
        ' 100–280 and columns 100–440.
        x2 = 100
        y2 = 100
        x1 = 280
        y1 = 440

        '安昝边缘找光点中心
        imin = 100000000
        ' Coarse search in steps of 10. Pixels beyond the frame are skipped, so squares near the
        ' far edges sum fewer pixels.
        For i = y2 To y1 Step 10
            For j = x2 To x1 Step 10
                it = 0
                For y = i To i + n - 1
                    For x = j To j + n - 1
                        If y >= 640 Or x >= 480 Then
                        Else
                            it = it + imedt(x, y)
                        End If
                    Next
                Next
                If it < imin Then imin = it : bstX = j : bstY = i
            Next
        Next      '基曜定位光点中心

        RedCol = 100 : RedLine = 100 : RedWideCol = 100 : RedWideLine = 100
        If bstX = 100 Then RedCol = 200
        If bstY = 100 Then RedWideLine = 200
        If bstX > 350 Then RedLine = 200
        If bstY > 500 Then RedWideCol = 200
        If bstX > 350 And bstY > 500 Then     '梢亮点于右上方
            imin = 100000000
            For i = RedWideLine To 639 - RedWideCol Step 5 '选取如能获取较小误差时可取步距等于1
                For j = RedCol To 479 - RedLine Step 5
                    it = 0
                    For y = i To i + n - 1
                        For x = j To j + n - 1
                            If y >= 640 Or x >= 480 Then
                            Else
                                it = it + imedt(x, y)
                            End If
                        Next
                    Next
                    If it < imin Then imin = it : bstX = j : bstY = i
                Next
            Next
        End If

        '//获取最小能量的前身位置
        imin = 100000000
        ' Fine search in single-pixel steps within ±10 of the coarse best. x4 and y4 become the
        ' darkest square's corner.
        For j = bstY - 10 To bstY + 10   '注
            For i = bstX - 10 To bstX + 10
                it = 0
                For k = j To j + n - 1
                    For m = i To i + n - 1
                        If k >= 640 Or m >= 480 Then
                        Else
                            it = it + imedt(m, k)
                        End If
                    Next
                Next
                If it < imin Then imin = it : x4 = i : y4 = j
            Next
        Next

        '计算X方向上的宽度
        rc = Math.Round(n / 2) 'is a half of imp zone whidth (60) = 30
        Xc = x4 + rc
        Yc = y4 + rc

        x3 = 0 : y4m = 0 : x4m = 0 : y3m = 0
        ' Compares 11×11 patches 35–45 pixels above and below the centre (x3m), then left and
        ' right of it (y3), to measure imbalance on each axis.
        For m = x4 + rc - 45 To x4 + rc - 35
            For n = y4 + rc - 5 To y4 + rc + 5
                x3 = x3 + imedt(m, n)
            Next
        Next

        For m = x4 + rc + 35 To x4 + rc + 45
            For n = y4 + rc - 5 To y4 + rc + 5
                y4m = y4m + imedt(m, n)
            Next
        Next
        x3m = x3 - y4m
        For n = y4 + rc - 45 To y4 + rc - 35
            For m = x4 + rc - 5 To x4 + rc + 5
                x4m = x4m + imedt(m, n)
            Next
        Next

        For n = y4 + rc + 35 To y4 + rc + 45
            For m = x4 + rc - 5 To x4 + rc + 5
                y3m = y3m + imedt(m, n)
            Next
        Next
        y3 = x4m - y3m
        ' The centre shifts toward the brighter side in proportion to the difference. For example,
        ' x3m = 1000 moves Xc about 2.3 rows up.
        Xc = Xc - 0.0023228803716608595 * x3m
        Yc = Yc - 0.004067402672864613 * y3
    End Sub

    ''' <summary>
    ''' Toggles calibration mode. This only happens when GLB.b640 or GLB.b200 is set.
    ''' </summary>
    Public Sub F11()
        If GLB.b640 = True Or GLB.b200 = True Then
            If GLB.bCali = False Then
                ' bCali is set before Cali runs, so the Enlarge call inside Cali skips its zoomed
                ' redraw. Zsize_MZA keeps the located size as the slider's starting point.
                GLB.bCali = True
                Cali()
                Zsize_MZA = Zsize
                GTrackBar_MZA.Value = 0
                GroupBox_MZA.Visible = True
                GroupBox_DZ.Visible = False
            Else
                CaliExit()
                GroupBox_MZA.Visible = False
                GroupBox_DZ.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Freezes the current frame, locates the ring with the method that fits the mode, and draws
    ''' it.
    ''' </summary>
    Private Sub Cali()
        HDL = AxVideoCap1.SnapShot2HBITMAP
        PictureBox1.Image = Image.FromHbitmap(HDL)
        PictureBox1.Visible = True
        ToolStripStatusLabel0.Text = ""
        GLB.fileName_noPath = My.Resources.ManualZone
        btnLive.Text = My.Resources.Liv
        btnCap.Enabled = True
        GLB.ErrCode = 0

        ' Enlarge reads PictureBox1.Image, so the snapshot has to be shown first.
        If GLB.b200 = True Then
            Enlarge()

        Else
            GLB.oImage = Image.FromHbitmap(HDL)
        End If

        ' The bitmap handle is released only after the last Image.FromHbitmap call that uses it.
        DeleteObject(HDL)
        oImage1 = PictureBox1.Image
        ' btnCap.Text of "Zoom" is how DrawCir later recognises the zoomed image.
        If GLB.b200 = True Then
            btnRing.Enabled = False
            btnCap.Text = "Zoom"
        Else
            Edge()
            CirLocated1()
        End If

        DrawCir()
    End Sub

    '画圆位置截取区图
    Public Sub DrawCir()
        Dim d, d1 As Integer
        Dim myPen As New Pen(Color.Red, 1)
        Dim MyTempBmp As New Bitmap(oImage1)
        Dim MyTempGraphics As Graphics = Graphics.FromImage(MyTempBmp)


        ' The radius is half of Zsize, or a quarter of it when the image is zoomed. For example,
        ' Zsize = 240 gives a radius of 60 when zoomed.
        If btnCap.Text = "Zoom" Then            '100%
            d = Zsize / 4
        Else
            d = Zsize / 2
        End If

        ' Drawing takes x then y, so the column Yc is passed first and the row Xc second. The
        ' circle goes on a copy, which leaves oImage1 unmarked.
        MyTempGraphics.DrawEllipse(myPen, Yc - d, Xc - d, 2 * d, 2 * d)
        MyTempGraphics.Dispose()
        myPen.Dispose()
        AfterBmp = MyTempBmp
        PictureBox1.Image = AfterBmp
        GLB.oImage = oImage1
    End Sub

    ''' <summary>
    ''' Rescales PictureBox1's image to 640×480 and loads its pixels into imed0. imedt gets the same
    ''' array reference. FindC1 then runs on those pixels and the result is clamped.
    ''' </summary>
    Public Sub Enlarge()

        sImage = PictureBox1.Image
        Dim bmpScaled As New Bitmap(640, 480)
        Dim g As Graphics = Graphics.FromImage(bmpScaled)
        g.DrawImage(sImage, 0, 0, 640, 480)
        g.Dispose()
        PictureBox1.Image = bmpScaled
        PictureBox3.Image = bmpScaled

        Dim bmpZoomed As New Bitmap(PictureBox3.Image)
        Dim g1 As Graphics = Graphics.FromImage(bmpZoomed)
        Dim _BMPEditor As New BitmapBytes(bmpZoomed)
        _BMPEditor.LockBitmap()
        imed0 = _BMPEditor.MyBmpArray
        imedt = imed0

        FindC1()


        'define working area
        Dim ROI As RectangleF = New RectangleF(0, 0, 640, 480) '原来的区域
        ' Clamps the centre to rows 120–360 and columns 160–480. This keeps the source rectangle's
        ' origin within 0–480 vertically and 0–640 horizontally.
        If xc > 360 Then xc = 360
        If yc > 480 Then yc = 480
        If xc < 120 Then xc = 120
        If yc < 160 Then yc = 160
        xc1 = xc
        yc1 = yc



        If GLB.bCali = False Then
            ' The source rectangle is offset by twice the centre's distance from the frame centre.
            ' For example, yc = 400 and xc = 240 give origin (480, 240). The shifted view is only
            ' drawn outside calibration.
            Dim ROI_dst As RectangleF = New RectangleF(320 - (320 - yc) * 2, 240 - (240 - xc) * 2, 640, 480)
            g1.DrawImage(sImage, ROI, ROI_dst, GraphicsUnit.Pixel)

            PictureBox3.Image = bmpZoomed
            If GLB.HLite = 2 And GLB.bCali = False Then
                fImage = PictureBox3.Image
            Else
                GLB.oImage = PictureBox3.Image
            End If
        End If
        g1.Dispose()
    End Sub


    ''' <summary>
    ''' Grabs a still frame into PictureBox1 and GLB.oImage as two separate images made from one
    ''' handle, then releases the handle. It does nothing in b200 mode.
    ''' </summary>
    Private Sub FreezeIt()
        If GLB.b200 = True Then Exit Sub
        HDL = AxVideoCap1.SnapShot2HBITMAP
        PictureBox1.Image = Image.FromHbitmap(HDL)
        GLB.oImage = Image.FromHbitmap(HDL)
        DeleteObject(HDL)
    End Sub

End Class
