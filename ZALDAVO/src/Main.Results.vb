' Builds the result view for one analysed image: a copy of oImage gets reference circles,
' measurement lines and coloured pixels, and the counts gathered along the way decide the pass or
' fail text on Form6. DrawCirs1 first clears the pixel and class tables, then calls PSize at each
' pixel and counts the calls that return at least 1 as pCount. For each of those entries it
' measures a largest diameter and a width from the four points in iXY, then bins the results,
' together with the Scra rows, into the ASD, BSD and DSD tallies. The tallies are checked against
' limits taken from iCriteria after fmCri.CheckStandard runs, and written into Form6's boxes. The
' finished bitmap goes to AfterBmp and is shown beside a fresh copy of the original.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub DrawCirs1()    'DrawCirs ResultSr1
        Dim gPen As New Pen(Color.Yellow, 1)
        Dim ci, C1, iA As Integer
        Dim A, Amax, B1, B2, B3, Bmax, Bmin, Hyp As Single
        Dim pGraph As Graphics
        Dim J, L, xp1, ht1, i As Integer
        Dim pBmp As New Bitmap(oImage)
        pGraph = Graphics.FromImage(pBmp)

        ' Error code 4 skips all analysis and drawing, but the code after End If still runs, so
        ' the untouched copy of oImage is still shown and timestamped.
        If ErrCode = 4 Then
            Form6.PF.Text = My.Resources.TestFailed
            Form6.PF.ForeColor = Color.Red
            '算統計公差時異常時的處理
        Else
            ' Codes 31, 35, 36, 37 and 32 set a message in fileName_noPath and jump past the line
            ' that would clear it; the analysis then continues as normal.
            If (ErrCode = 31) Or (ErrCode = 35) _
                Or (ErrCode = 36) Or (ErrCode = 37) Then fileName_noPath = My.Resources.NotFocused1 : Form6.PictureBox1.Invalidate() : GoTo N

            If (ErrCode = 32) Then fileName_noPath = My.Resources.TooDirty1 : Form6.PictureBox1.Invalidate() : GoTo N

            fileName_noPath = "" : Form6.PictureBox1.Invalidate()

            '=====================================
N:          rc = Zsize / 2 '資料繪圖面有可能異動

            '畫圓  
            Dim R1, r2, r3, r4, r5, r6 As Integer
            ' Radii scale with rc; with Zsize = 500, rc = 250 gives 18, 50, 130, 240, 260 and 500
            ' pixels.
            R1 = Int(rc * 9 / 125) : r2 = Int(rc * 25 / 125) : r3 = Int(rc * 65 / 125) : r4 = Int(rc * 120 / 125) : r5 = Int(rc * 130 / 125) : r6 = 2 * rc
            If bMPO = True Then gPen.Color = Color.OrangeRed Else gPen.Color = Color.Yellow
            If MMode = MeasMode.MM Then
                ' Each circle is centred at (yc, xc), with a bounding box of side 2r.
                pGraph.DrawEllipse(gPen, yc - r3, xc - r3, 2 * r3, 2 * r3)
            Else
                pGraph.DrawEllipse(gPen, yc - R1, xc - R1, 2 * R1, 2 * R1)
                pGraph.DrawEllipse(gPen, yc - r2, xc - r2, 2 * r2, 2 * r2)    '內圈
            End If
            gPen.Color = Color.Green
            pGraph.DrawEllipse(gPen, yc - r4, xc - r4, 2 * r4, 2 * r4)
            pGraph.DrawEllipse(gPen, yc - r5, xc - r5, 2 * r5, 2 * r5)
            gPen.Color = Color.Blue
            pGraph.DrawEllipse(gPen, yc - r6, xc - r6, 2 * r6, 2 * r6)   '外圈

            ' imed2 starts as a copy of imed0 and imed1 starts at zero, so the pixel painting at
            ' the end reads this run's data.
            For J = 0 To 478 '歸零
                For i = 0 To 638
                    imed2(J, i) = imed0(J, i)
                    imed1(J, i) = 0
                Next
            Next

            ' All 5001 rows of iZSD columns 1 to 3 are cleared, so classes and flags from an
            ' earlier image cannot carry over.
            For J = 0 To 5000
                For i = 1 To 3
                    iZSD(J, i) = 0
                Next
            Next

            L = 1
            For J = 2 To 479 Step 1
                For i = 2 To 639 Step 1
                    ' The bounds and iP are reset before every PSize call; L advances only when
                    ' the call returns 1 or more, so pCount ends as the number of such calls.
                    Xmin = 500 : Xmax = 0 : Ymin = 700 : Ymax = 0 : iP = 0 : iA = PSize(J, i, L)
                    If iA >= 1 Then L += 1
                Next
            Next
            pCount = L - 1
            bCount = True

            '======== 統計資料問題區 =========
            Dim sDistance(6) As Integer     'Distance
            ' Counters 0 to 4 of each tally are zeroed before the per-entry binning and the Scra
            ' pass add to them.
            For J = 0 To 4 : ASD(J) = 0 : BSD(J) = 0 : DSD(J) = 0 : Next
            For L = 1 To pCount  '逐一檢粒
                '一一對照計算最大的DIAMETER,取整數值
                sDistance(1) = (iXY(L, 1) - iXY(L, 3)) ^ 2 + (iXY(L, 2) - iXY(L, 4)) ^ 2 '1 to 2
                ' Columns 1 to 8 of iXY hold four (x, y) points; the six values are the squared
                ' distances between every pair of points.
                sDistance(2) = (iXY(L, 1) - iXY(L, 5)) ^ 2 + (iXY(L, 2) - iXY(L, 6)) ^ 2 '1 to 3
                sDistance(3) = (iXY(L, 1) - iXY(L, 7)) ^ 2 + (iXY(L, 2) - iXY(L, 8)) ^ 2 '1 to 4
                sDistance(4) = (iXY(L, 3) - iXY(L, 5)) ^ 2 + (iXY(L, 4) - iXY(L, 6)) ^ 2 '2 to 3
                sDistance(5) = (iXY(L, 3) - iXY(L, 7)) ^ 2 + (iXY(L, 4) - iXY(L, 8)) ^ 2 '2 to 4
                sDistance(6) = (iXY(L, 5) - iXY(L, 7)) ^ 2 + (iXY(L, 6) - iXY(L, 8)) ^ 2 '3 to 4
                Dim iDist As Integer = 0   : Dim rL1 As Integer
                ' Because the test is strictly greater than, the first pair wins a tie; ci records
                ' which pair is farthest apart.
                For rL1 = 1 To 6 : If sDistance(rL1) > iDist Then iDist = sDistance(rL1) : ci = rL1
                Next

                ' a^2+b^2=c^2,  所以整数化的距離 = sqr(iDist)
                Dim DDD As Single = Math.Sqrt(iDist) : DDD = DDD * 125 / rc / 2
                ' Example: iDist = 400 and rc = 250 give DDD = 20 * 125 / 250 / 2 = 5. Values
                ' under 1 are raised to 1.
                If DDD < 1 Then DDD = 1
                iDia(L) = Format(DDD, "0.0")

                ' 結束算最大DIAMETER
                '下面是Width 
                Dim ox1, oy1, ox2, oy2, ox3, oy3 As Integer
                ' The two farthest points become (ox1, oy1) and (ox2, oy2); the other two become
                ' (ox3, oy3) and (xp1, ht1).
                Select Case ci
                    Case 1 : ox1 = iXY(L, 1) : oy1 = iXY(L, 2) : ox2 = iXY(L, 3) : oy2 = iXY(L, 4) : ox3 = iXY(L, 5) : oy3 = iXY(L, 6) : xp1 = iXY(L, 7) : ht1 = iXY(L, 8)
                    Case 2 : ox1 = iXY(L, 1) : oy1 = iXY(L, 2) : ox2 = iXY(L, 5) : oy2 = iXY(L, 6) : ox3 = iXY(L, 3) : oy3 = iXY(L, 4) : xp1 = iXY(L, 7) : ht1 = iXY(L, 8)
                    Case 3 : ox1 = iXY(L, 1) : oy1 = iXY(L, 2) : ox2 = iXY(L, 7) : oy2 = iXY(L, 8) : ox3 = iXY(L, 3) : oy3 = iXY(L, 4) : xp1 = iXY(L, 5) : ht1 = iXY(L, 6)
                    Case 4 : ox1 = iXY(L, 3) : oy1 = iXY(L, 4) : ox2 = iXY(L, 5) : oy2 = iXY(L, 6) : ox3 = iXY(L, 1) : oy3 = iXY(L, 2) : xp1 = iXY(L, 7) : ht1 = iXY(L, 8)
                    Case 5 : ox1 = iXY(L, 3) : oy1 = iXY(L, 4) : ox2 = iXY(L, 7) : oy2 = iXY(L, 8) : ox3 = iXY(L, 1) : oy3 = iXY(L, 2) : xp1 = iXY(L, 5) : ht1 = iXY(L, 6)
                    Case 6 : ox1 = iXY(L, 5) : oy1 = iXY(L, 6) : ox2 = iXY(L, 7) : oy2 = iXY(L, 8) : ox3 = iXY(L, 1) : oy3 = iXY(L, 2) : xp1 = iXY(L, 3) : ht1 = iXY(L, 4)
                End Select

                ' For a vertical or horizontal diameter, the width is the spread of the three
                ' across-axis coordinates. If both tests hold, the y test runs second and wins.
                If ox1 = ox2 Or oy1 = oy2 Then
                    If ox1 = ox2 Then B1 = ox1 : B2 = ox3 : B3 = xp1
                    If oy1 = oy2 Then B1 = oy1 : B2 = oy3 : B3 = ht1

                    Bmax = B1
                    If B2 > Bmax Then Bmax = B2
                    If B3 > Bmax Then Bmax = B3
                    Bmin = B1
                    If B2 < Bmin Then Bmin = B2
                    If B3 < Bmin Then Bmin = B3
                    Amax = Bmax - Bmin
                Else
                    ' Each B is the intercept of a line with slope A through one point, and Bmax -
                    ' Bmin is their vertical spread.
                    A = (oy1 - oy2) / (ox1 - ox2)
                    B1 = oy1 - A * ox1                    '1 to 2
                    B2 = oy3 - A * ox3                    '3
                    B3 = ht1 - A * xp1                    '4
                    Bmax = B1
                    If B2 > Bmax Then Bmax = B2
                    If B3 > Bmax Then Bmax = B3
                    Bmin = B1
                    If B2 < Bmin Then Bmin = B2
                    If B3 < Bmin Then Bmin = B3
                    ' Since oy1 - B1 = A * ox1, ox1 / Hyp equals 1 / sqrt(1 + A^2), which turns
                    ' the vertical spread into a perpendicular width; for A = 1 and a spread of 10
                    ' the width is about 7.07.
                    Hyp = Math.Sqrt(ox1 * ox1 + (oy1 - B1) ^ 2)
                    Amax = (Bmax - Bmin) * ox1 / Hyp
                End If

                ' Uses the same scaling and floor of 1 as the diameter.
                Amax = Amax * 125 / rc / 2
                If Amax < 1 Then Amax = 1
                iWidth(L) = Format(Amax, "0.0") '给出width
                ' The class in iZSD column 1 picks the tally, DDD picks the size bin, and column 3
                ' is set for entries in the larger bins. A DDD of exactly 1 is counted in no bin.
                If iZSD(L, 1) = 1 Then
                    If DDD > 1 And DDD <= 5 Then ASD(2) = ASD(2) + 1 : iZSD(L, 3) = 1    '报kr小
                    If DDD > 5 Then ASD(3) = ASD(3) + 1 : iZSD(L, 3) = 1  '报kr大    
                End If
                If iZSD(L, 1) = 2 Then
                    If DDD > 1 And DDD < 2 Then BSD(0) += 1
                    If DDD >= 2 And DDD <= 5 Then BSD(2) += 1 : iZSD(L, 3) = 1  '报kr小
                    If DDD > 5 Then BSD(3) += 1 : iZSD(L, 3) = 1  '报kr大   
                End If
                If iZSD(L, 1) = 3 Then
                    If DDD > 1 And DDD < 10 Then DSD(0) += 1
                    If DDD >= 10 Then iZSD(L, 3) = 1 : DSD(2) = DSD(2) + 1 '报kr大
                End If
            Next L


            ' Scra rows with column 3 = 1 go to ASD and all others to BSD. The size cut on column
            ' 2 is 5 or 3, and the two groups use opposite cuts in SM mode and in other modes.
            For L = 1 To Scount
                If Scra(L, 3) = 1 Then '管壁
                    If MMode = MeasMode.SM Then
                        If Scra(L, 2) <= 5 Then ASD(1) = ASD(1) + 1 Else ASD(0) = ASD(0) + 1
                    Else
                        If Scra(L, 2) <= 3 Then ASD(1) = ASD(1) + 1 Else ASD(0) = ASD(0) + 1
                    End If
                Else
                    If MMode = MeasMode.SM Then
                        If Scra(L, 2) <= 3 Then BSD(1) = BSD(1) + 1 Else BSD(4) = BSD(4) + 1
                    Else
                        If Scra(L, 2) <= 5 Then BSD(1) = BSD(1) + 1 Else BSD(4) = BSD(4) + 1
                    End If
                End If
            Next

            ' DSD(1) is forced to zero, so its limit checks and its box always come out clear.
            DSD(1) = 0
            fmCri.CheckStandard()
            If (SSOption > 1) Or (bCap = True) Then Form6.lbFName.Text = RFName Else Form6.lbFName.Text = ""
            Form6.lblFilename.Text = Form6.lbFName.Text

            Dim bgLimit(100) As Integer
            For J = 6 To 29
                ' Only even indices 12 to 58 are filled; a NoLimit entry becomes 1000, and any
                ' other text goes through Val.
                If iCriteria(2 * J) = My.Resources.NoLimit Then bgLimit(2 * J) = 1000 Else bgLimit(2 * J) = Val(iCriteria(2 * J))
            Next
            If MMode = MeasMode.MM Then
                ' Any count over its limit means FAIL. MM mode reads limits 34 to 58, while other
                ' modes read 12 to 32, where ASD(0) and ASD(1) share limit 12.
                If (ASD(0) > bgLimit(36)) Or (ASD(1) > bgLimit(34)) _
                   Or (ASD(2) > bgLimit(46)) Or (ASD(3) > bgLimit(48)) Or (BSD(0) > bgLimit(50)) _
                   Or (BSD(1) > bgLimit(38)) Or (BSD(2) > bgLimit(52)) Or (BSD(3) > bgLimit(54)) Or (BSD(4) > bgLimit(40)) _
                   Or (DSD(1) > bgLimit(44)) Or (DSD(2) > bgLimit(58)) Then
                    Form6.PF.Text = My.Resources.FAIL : Form6.PF.ForeColor = Color.Red
                Else
                    Form6.PF.Text = My.Resources.PASS : Form6.PF.ForeColor = Color.Green
                End If
            Else
                If (ASD(0) > bgLimit(12)) Or (ASD(1) > bgLimit(12)) _
                   Or (ASD(2) > bgLimit(22)) Or (ASD(3) > bgLimit(22)) Or (BSD(0) > bgLimit(24)) _
                   Or (BSD(1) > bgLimit(14)) Or (BSD(2) > bgLimit(26)) Or (BSD(3) > bgLimit(28)) Or (BSD(4) > bgLimit(16)) _
                   Or (DSD(1) > bgLimit(20)) Or (DSD(2) > bgLimit(32)) Then
                    Form6.PF.Text = My.Resources.FAIL : Form6.PF.ForeColor = Color.Red
                Else
                    Form6.PF.Text = My.Resources.PASS : Form6.PF.ForeColor = Color.Green
                End If
            End If
            Form6.SetInfos(MMode)
            Form6.SetZoneDColors(bMPO)

            ' Each box shows one count and turns pink only when its matching limit box is not
            ' NoLimit and the count is above it.
            Form6.TAS1.Text = ASD(1)
            Form6.TAS1.BackColor = If((Not Form6.CAS1.Text = My.Resources.NoLimit) And Val(Form6.TAS1.Text) > Val(Form6.CAS1.Text), Color.LightPink, Color.White)
            Form6.TAS2.Text = ASD(0)
            Form6.TAS2.BackColor = If((Not Form6.CAS2.Text = My.Resources.NoLimit) And Val(Form6.TAS2.Text) > Val(Form6.CAS2.Text), Color.LightPink, Color.White)
            Form6.TAD1.Text = ASD(2)
            Form6.TAD1.BackColor = If((Not Form6.CAD1.Text = My.Resources.NoLimit) And Val(Form6.TAD1.Text) > Val(Form6.CAD1.Text), Color.LightPink, Color.White)
            Form6.TAD2.Text = ASD(3)
            Form6.TAD2.BackColor = If((Not Form6.CAD2.Text = My.Resources.NoLimit) And Val(Form6.TAD2.Text) > Val(Form6.CAD2.Text), Color.LightPink, Color.White)
            Form6.TBS1.Text = BSD(1)
            Form6.TBS1.BackColor = If((Not Form6.CBS1.Text = My.Resources.NoLimit) And Val(Form6.TBS1.Text) > Val(Form6.CBS1.Text), Color.LightPink, Color.White)
            Form6.TBS2.Text = BSD(4)
            Form6.TBS2.BackColor = If((Not Form6.CBS2.Text = My.Resources.NoLimit) And Val(Form6.TBS2.Text) > Val(Form6.CBS2.Text), Color.LightPink, Color.White)
            Form6.TBD1.Text = BSD(0)
            Form6.TBD1.BackColor = If((Not Form6.CBD1.Text = My.Resources.NoLimit) And Val(Form6.TBD1.Text) > Val(Form6.CBD1.Text), Color.LightPink, Color.White)
            Form6.TBD2.Text = BSD(2)
            Form6.TBD2.BackColor = If((Not Form6.CBD2.Text = My.Resources.NoLimit) And Val(Form6.TBD2.Text) > Val(Form6.CBD2.Text), Color.LightPink, Color.White)
            Form6.TBD3.Text = BSD(3)
            Form6.TBD3.BackColor = If((Not Form6.CBD3.Text = My.Resources.NoLimit) And Val(Form6.TBD3.Text) > Val(Form6.CBD3.Text), Color.LightPink, Color.White)

            ' When bMPO is set, the three D boxes are not rewritten and keep their previous
            ' contents.
            If bMPO = False Then
                Form6.TDS1.Text = DSD(1) : Form6.TDS1.BackColor = If((Not Form6.CDS1.Text = My.Resources.NoLimit) And Val(Form6.TDS1.Text) > Val(Form6.CDS1.Text), Color.LightPink, Color.White)
                Form6.TDD1.Text = DSD(0) : Form6.TDD1.BackColor = If((Not Form6.CDD1.Text = My.Resources.NoLimit) And Val(Form6.TDD1.Text) > Val(Form6.CDD1.Text), Color.LightPink, Color.White)
                Form6.TDD2.Text = DSD(2) : Form6.TDD2.BackColor = If((Not Form6.CDD2.Text = My.Resources.NoLimit) And Val(Form6.TDD2.Text) > Val(Form6.CDD2.Text), Color.LightPink, Color.White)
            End If

            '***** 畫相應的直徑線段
            Form6.Threshold.Text = "[" & My.Resources.Zone & " A] " & iCriteria(2) & " [" & My.Resources.Zone & " B] " & iCriteria(6) & " [" & My.Resources.Zone & " D] " & iCriteria(10)
            ' Each Scra row draws a line from (col 4, col 5) to (col 6, col 7), using col 2 as the
            ' pen width. Rows with col 3 = 1 or a width over 3 are pink; the rest are light blue.
            For L = 1 To Scount
                '******* Diameter Lines *******
                Dim penDraw1 As New Pen(Color.LightBlue, Scra(L, 2))
                Dim penDraw2 As New Pen(Color.Pink, Scra(L, 2))
                If Scra(L, 3) = 1 Or Scra(L, 2) > 3 Then
                    pGraph.DrawLine(penDraw2, Scra(L, 4), Scra(L, 5), Scra(L, 6), Scra(L, 7)) '粉红色
                Else
                    pGraph.DrawLine(penDraw1, Scra(L, 4), Scra(L, 5), Scra(L, 6), Scra(L, 7)) '浅蓝色
                End If
                ' Both pens are created on every pass, so both are disposed on every pass.
                penDraw1.Dispose()
                penDraw2.Dispose()
            Next

            For J = 2 To 478 Step 1
                For i = 2 To 638 Step 1
                    ' imed1 gives the index into iDia and iZSD for this pixel. A pixel is painted
                    ' only where imed2 is 0 and that entry's diameter is over 1.
                    C1 = imed1(J, i)
                    If imed2(J, i) = 0 And iDia(C1) > 1 Then
                        If iZSD(C1, 1) < 5 Then
                            ' Class 4 is orange, an entry with neither flag set is blue, and any
                            ' other class below 5 is red. Classes 5 and above are left unpainted.
                            If iZSD(C1, 1) = 4 Then
                                pBmp.SetPixel(i, J, Color.Orange)
                            ElseIf (iZSD(C1, 3) = 0) And (iZSD(C1, 2) = 0) Then
                                pBmp.SetPixel(i, J, Color.Blue)
                            ElseIf iZSD(C1, 2) = 1 Then
                                pBmp.SetPixel(i, J, Color.Red)
                            Else
                                pBmp.SetPixel(i, J, Color.Red)
                            End If
                        End If
                    End If
                Next
            Next
        End If
        pGraph.Dispose()
        gPen.Dispose()
        ' PictureBox1 and PictureBoxAna share the same AfterBmp object, while PictureBoxOrg gets
        ' its own new copy of oImage.
        AfterBmp = pBmp
        Form6.PictureBox1.Image = AfterBmp
        Form6.PictureBoxOrg.Image = New Bitmap(oImage)
        Form6.PictureBoxAna.Image = AfterBmp
        ' The "G" format gives the general date with long time in the current culture.
        Form6.TTime.Text = Format(Now, "G")
        Form6.lblTT.Text = Form6.TTime.Text
    End Sub

End Class
