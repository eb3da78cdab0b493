' Marks image pixels whose local contrast breaks thresholds in circular zones around (xc, yc), and
' finds straight bright streaks through a line-voting accumulator. Gray first builds reference
' statistics: means and spreads for an inner disk, an annulus and an outer ring, nine zone
' baselines and 48-by-64 tile means. A per-pixel pass then clears imed0 flags where thresholds
' from GLB.iCriteria are exceeded, and lets bright pixels vote into ThetaR. ThetaR is thinned to
' local maxima, peaks are merged into GLB.Scra, and each kept line is drawn into imeds. The
' statistics must be complete before the per-pixel pass, because every test there reads them.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class Main
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads xc, yc, rc, bMPO and GLB settings, and writes its results to imed0, ThetaR, imeds,
    ''' GLB.Scra and GLB.Scount. It returns nothing.
    ''' </summary>
    Sub Gray()
        Dim cA, ctanx As Double
        Dim cControl As Integer
        Dim DOGMean, DOGD, MPMean, RDeltaR, RMPmean, SDMean As Single
        Dim Mean() As Single, ROMP() As Single
        Dim RingMean, DeltaR3 As Single
        Dim AVG As Double
        Dim BlockMean(,) As Single
        Dim ROMParrayC(,) As Byte
        Dim cB, ctany As Double
        Dim LimitC As Single
        Dim cC As Double
        Dim DeltaR As Single
        Dim ti, LimitCV, PrevTi As Integer
        Dim LimitAvg As Single
        Dim DMCount, cTotal, MPOC, RDC, SuDelta, DPC, PeakVal, Rtd1, cRtd As Integer
        Dim RRx1, Rx1, RRx2, Rx2, RRy1, Ry1, RRy2, Ry2, RsnrDeltaR, RSNR, Rm, RF As Single
        Dim cmmm, cMean, cMMeanPO, cNbr, cMPO, cSaliency, RscratchT As Single
        Dim ri, PrevRi, cr, dR, dA, WinA, WinR As Integer
        Dim D2 As Integer
        Dim MyLockBitmapArray As BitmapBytes
        ' New Bitmap(image) makes a separate copy, so locking and reading it leaves GLB.oImage
        ' unchanged. The copy is disposed at the end.
        Dim rnewimage As New Bitmap(GLB.oImage)
        Dim PPi, Degree As Double
        Dim r3, R1b, R1b2, R1b22, R1c, RsIn, r2bz, r2, RsOut, R2b, ZGSM, R3b, R3b2, R2b2 As Integer
        Dim R4b, R4b2, R4c, R4c2, R5b, R5b2, R5c, R6b, R6b2, R5c2, R7b, R7b2, OD, r4 As Integer
        Dim tThreshold As Single
        Dim ThetaO As Integer
        Dim Theta As Double
        Dim cv, X1, X2, cp1, cp2, ct, Y1, Y2, cz, cF, DO2 As Integer

        ' When GLB.bCali is set, rc is replaced by half of Zsize before any radius is derived from
        ' it.
        If GLB.bCali Then rc = Zsize / 2
        ' Val returns 0 for text that does not start with a number, so a blank criterion becomes a
        ' zero threshold. cNbr may later be overwritten when bMPO is set.
        cmmm = Val(GLB.iCriteria(2))
        cMean = Val(GLB.iCriteria(4))
        cNbr = Val(GLB.iCriteria(6))
        cSaliency = Val(GLB.iCriteria(10))
        cMPO = 0 : cMMeanPO = 0
        ' Every radius scales with rc. With rc = 125 they come out as R1b 9, R1b2 7, R1c 12, R2b
        ' 25, R3b 65, R4b 120, R4c 130, R5b 250, R5c 110, R6b 116 and R7b 140.
        R1b = Int(rc * 9 / 125) : R1b2 = Int(rc * 7 / 125)
        R1c = Int(rc * 12 / 125)
        R2b = Int(rc * 25 / 125)
        R3b = Int(rc * 65 / 125)
        R4b = Int(rc * 120 / 125)
        R4c = Int(rc * 130 / 125)
        R5b = 2 * rc
        R5c = Int(rc * 110 / 125)
        R6b = Int(rc * 116 / 125)
        R7b = Int(rc * 140 / 125)
        ' The radii are squared once so that later tests compare them with squared distances and
        ' never take a square root.
        r2 = R1b * R1b : R1b22 = R1b2 * R1b2 : r2bz = R1c * R1c
        R2b2 = R2b * R2b : R3b2 = R3b * R3b
        R4b2 = R4b * R4b : R4c2 = R4c * R4c : R5b2 = R5b * R5b
        R5c2 = R5c * R5c : R6b2 = R6b * R6b : R7b2 = R7b * R7b
        r3 = 1 : r4 = rc * rc

        ' After LockBitmap, every pixel read goes through MyBmpArray, indexed as (cv, ct) with cv
        ' up to 479 and ct up to 639.
        MyLockBitmapArray = New BitmapBytes(rnewimage)
        MyLockBitmapArray.LockBitmap()
        DOGMean = 0 : DMCount = 0 : cTotal = 0 : MPMean = 0 : MPOC = 0 : SDMean = 0 : SuDelta = 0 : RingMean = 0 : DOGD = 0 : RDeltaR = 0 : DeltaR3 = 0 : DPC = 0
        ' ROMP and Mean are indexed by zone label 1 to 9. ROMParrayC starts at zero, so cells
        ' outside the zone square keep label 0.
        ReDim ROMP(10) : ReDim Mean(10)
        ReDim ROMParrayC(480, 640)
        DeltaR = 0 : AVG = 0
        ReDim BlockMean(479, 639)
        LimitC = 0 : D2 = 0
        ' Clears rows 0 to 100 and columns 0 to 10 of GLB.Scra, so results from an earlier call
        ' cannot survive past the new GLB.Scount.
        For ti = 0 To 100 : For ri = 0 To 10 : GLB.Scra(ti, ri) = 0 : Next ri : Next ti
        ' ZGSM is the half-width of the middle band of the 3-by-3 zone grid; it is 30 when rc =
        ' 125.
        ZGSM = Int(rc * 30 / 125)
        ' The loops skip row 0 and columns 0 and 639.
        For cv = 1 To 479
            For ct = 1 To 638
                ' r3 is the squared distance from (xc, yc). For example, (xc+30, yc+40) gives
                ' 2500, a distance of 50, which lies inside R3b2 = 4225 when rc = 125.
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If GLB.MMode = MeasMode.MM Then
                    If r3 < R3b2 Then  'big circle
                        DOGMean = DOGMean + MyLockBitmapArray.MyBmpArray(cv, ct) : DMCount = DMCount + 1
                        ' cTotal counts bright centre-disk pixels, here above MMWhiteSpot. The other
                        ' mode uses SMWhiteSpot and a smaller disk.
                        If MyLockBitmapArray.MyBmpArray(cv, ct) > MMWhiteSpot Then cTotal = cTotal + 1
                    End If
                    ' The annulus runs from the inner disk edge to R4b. Its mean, SDMean, is the
                    ' main reference level for the contrast tests.
                    If r3 < R4b2 And r3 > R3b2 Then SDMean = SDMean + MyLockBitmapArray.MyBmpArray(cv, ct) : SuDelta = SuDelta + 1
                Else
                    If r3 < R2b2 Then  'big circle
                        DOGMean = DOGMean + MyLockBitmapArray.MyBmpArray(cv, ct) : DMCount = DMCount + 1
                        If MyLockBitmapArray.MyBmpArray(cv, ct) > SMWhiteSpot Then cTotal = cTotal + 1
                    End If
                    If r3 < R4b2 And r3 > R2b2 Then SDMean = SDMean + MyLockBitmapArray.MyBmpArray(cv, ct) : SuDelta = SuDelta + 1
                End If
                ' The outer ring runs between R4c and R5b = 2*rc. Its mean is RingMean.
                If r3 > R4c2 And r3 < R5b2 Then
                    RingMean = RingMean + MyLockBitmapArray.MyBmpArray(cv, ct) : DPC = DPC + 1
                End If
            Next ct
        Next cv
        ' Each mean divides a sum by the pixel count collected under the same strict inequalities.
        DOGMean = DOGMean / DMCount
        SDMean = SDMean / SuDelta : RingMean = RingMean / DPC
        ' Pixels more than 15 grey levels below SDMean are left out of the zone baselines, so dark
        ' spots do not pull a baseline down.
        LimitC = SDMean - 15
        ' Nine zones split the square of half-width R5c at offsets plus or minus ZGSM, numbered
        ' row by row: 1 to 3 have cv below xc-ZGSM, 4 to 6 are the middle band, 7 to 9 lie below
        ' it. Each zone takes two passes, one for ROMP(k) and one for Mean(k).
        For cv = xc - R5c To xc - ZGSM
            For ct = yc - R5c To yc - ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ' The label is written whether or not the pixel is inside the circle. Boundary
                ' rows and columns at plus or minus ZGSM belong to two zones; they count toward
                ' both baselines and keep the label written last.
                ROMParrayC(cv, ct) = 1
            Next ct
        Next cv
        ' ROMP(1) is the mean of zone-1 pixels that lie inside R5c and are brighter than LimitC.
        ROMP(1) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc - R5c To xc - ZGSM
            For ct = yc - R5c To yc - ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                ' The second pass has no LimitC filter. It averages only positive excesses over
                ' the zone baseline, so Mean(k) measures the typical brightness of bright pixels
                ' above ROMP(k).
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(1)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(1) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        For cv = xc - R5c To xc - ZGSM
            For ct = yc - ZGSM To yc + ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 2
            Next ct
        Next cv
        ROMP(2) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc - R5c To xc - ZGSM
            For ct = yc - ZGSM To yc + ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(2)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(2) = MPMean / MPOC
        MPOC = 0 : MPMean = 0
        For cv = xc - R5c To xc - ZGSM
            For ct = yc + ZGSM To yc + R5c
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 3
            Next ct
        Next cv
        ROMP(3) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc - R5c To xc - ZGSM
            For ct = yc + ZGSM To yc + R5c
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(3)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(3) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        For cv = xc - ZGSM To xc + ZGSM
            For ct = yc - R5c To yc - ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 4
            Next ct
        Next cv
        ROMP(4) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc - ZGSM To xc + ZGSM
            For ct = yc - R5c To yc - ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(4)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(4) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        ' Zone 5 is the central square of half-width ZGSM around (xc, yc).
        For cv = xc - ZGSM To xc + ZGSM
            For ct = yc - ZGSM To yc + ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 5
            Next ct
        Next cv
        ROMP(5) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc - ZGSM To xc + ZGSM
            For ct = yc - ZGSM To yc + ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(5)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(5) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        For cv = xc - ZGSM To xc + ZGSM
            For ct = yc + ZGSM To yc + R5c
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 6
            Next ct
        Next cv
        ROMP(6) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc - ZGSM To xc + ZGSM
            For ct = yc + ZGSM To yc + R5c
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(6)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(6) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        For cv = xc + ZGSM To xc + R5c
            For ct = yc - R5c To yc - ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 7
            Next ct
        Next cv
        ROMP(7) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc + ZGSM To xc + R5c
            For ct = yc - R5c To yc - ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(7)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(7) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        For cv = xc + ZGSM To xc + R5c
            For ct = yc - ZGSM To yc + ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 8
            Next ct
        Next cv
        ROMP(8) = MPMean / MPOC : MPMean = 0 : MPOC = 0
        For cv = xc + ZGSM To xc + R5c
            For ct = yc - ZGSM To yc + ZGSM
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(8)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(8) = MPMean / MPOC : MPOC = 0 : MPMean = 0
        ' Zone 9 is the last in row order. Any pixel with r3 below R5c2 lies inside the square, so
        ' it always carries a label from 1 to 9 when used at 409.
        For cv = xc + ZGSM To xc + R5c
            For ct = yc + ZGSM To yc + R5c
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If r3 < R5c2 And MyLockBitmapArray.MyBmpArray(cv, ct) > LimitC Then MPMean = MPMean + MyLockBitmapArray.MyBmpArray(cv, ct) : MPOC = MPOC + 1
                ROMParrayC(cv, ct) = 9
            Next ct
        Next cv
        ROMP(9) = MPMean / MPOC
        MPMean = 0 : MPOC = 0
        For cv = xc + ZGSM To xc + R5c
            For ct = yc + ZGSM To yc + R5c
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - ROMP(9)
                If r3 < R5c2 And DeltaR > 0 Then MPMean = MPMean + DeltaR : MPOC = MPOC + 1
            Next ct
        Next cv
        Mean(9) = MPMean / MPOC
        RMPmean = 0 : RDC = 0
        ' Splits the 480-by-640 frame into 10-by-10 tiles of 48 rows by 64 columns. Dividing by 48
        ' and then 64 averages the 3072 pixels, and every pixel stores its tile mean. For example,
        ' pixel (100, 200) lies in tile ti = 3, ri = 4.
        For ti = 1 To 10
            For ri = 1 To 10
                AVG = 0
                For cv = (ti - 1) * 48 To ti * 48 - 1
                    For ct = (ri - 1) * 64 To ri * 64 - 1
                        AVG = AVG + MyLockBitmapArray.MyBmpArray(cv, ct)
                    Next ct
                Next cv
                AVG = (AVG / 48) / 64
                For cv = (ti - 1) * 48 To ti * 48 - 1
                    For ct = (ri - 1) * 64 To ri * 64 - 1
                        BlockMean(cv, ct) = AVG
                    Next ct
                Next cv
            Next ri
        Next ti
        ' Second pass over the same annulus and ring, now measuring spread around the means found
        ' in the first pass.
        For cv = 1 To 479
            For ct = 1 To 638
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                If GLB.MMode = MeasMode.MM Then
                    DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - SDMean
                    If r3 < R4b2 And r3 > R3b2 Then   'Delta R as the rest region Big Circel -Middle circle
                        RDeltaR = RDeltaR + Math.Abs(DeltaR)
                        If DeltaR > 0 Then RMPmean = RMPmean + DeltaR : RDC = RDC + 1
                    End If
                Else
                    DeltaR = MyLockBitmapArray.MyBmpArray(cv, ct) - SDMean
                    If r3 < R4b2 And r3 > R2b2 Then   'Delta R as the rest region Big Circel -Middle circle
                        RDeltaR = RDeltaR + Math.Abs(DeltaR)
                        If DeltaR > 0 Then RMPmean = RMPmean + DeltaR : RDC = RDC + 1
                    End If
                End If
                If r3 > R4c2 And r3 < R5b2 Then DeltaR3 = DeltaR3 + Math.Abs(MyLockBitmapArray.MyBmpArray(cv, ct) - RingMean)
            Next ct
        Next cv
        ' RDeltaR and DeltaR3 are mean absolute deviations of the annulus and the ring. RMPmean is
        ' the average positive excess above SDMean.
        RDeltaR = RDeltaR / SuDelta : DeltaR3 = DeltaR3 / DPC : RMPmean = RMPmean / RDC
        Dim imed(8) As Integer
        PPi = 3.1415926535 : Degree = PPi / 180
        ' ThetaR is the vote accumulator: 360 one-degree angle rows by 200 distance columns.
        For ti = 0 To 359
            For ri = 0 To 199
                ThetaR(ti, ri) = 0
            Next ri
        Next ti
        ' A value of 1 means the pixel passes. The tests below only ever clear flags to 0, and
        ' border pixels outside the next loop keep 1.
        For cv = 0 To 479
            For ct = 0 To 639
                imed0(cv, ct) = 1
            Next ct
        Next cv
        ' These bounds keep every cv plus or minus 1 and ct plus or minus 1 inside the 480-by-640
        ' arrays.
        For cv = 1 To 478
            For ct = 1 To 638
                r3 = (cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)
                imed(0) = MyLockBitmapArray.MyBmpArray(cv - 1, ct - 1)  'following is a three by three matrix
                imed(1) = MyLockBitmapArray.MyBmpArray(cv - 1, ct)
                imed(2) = MyLockBitmapArray.MyBmpArray(cv - 1, ct + 1)
                imed(3) = MyLockBitmapArray.MyBmpArray(cv, ct - 1)
                imed(4) = MyLockBitmapArray.MyBmpArray(cv, ct)
                imed(5) = MyLockBitmapArray.MyBmpArray(cv, ct + 1)
                imed(6) = MyLockBitmapArray.MyBmpArray(cv + 1, ct - 1)
                imed(7) = MyLockBitmapArray.MyBmpArray(cv + 1, ct)
                imed(8) = MyLockBitmapArray.MyBmpArray(cv + 1, ct + 1)
                ' LimitCV keeps the centre value, because the sort below reorders imed.
                LimitCV = imed(4)
                LimitAvg = (imed(4) + imed(1) + imed(7) + imed(3) + imed(5)) / 5 'This is the average intensity value of the destination pixel
                ' Rx1 and Rx2 compare the rows above and below, Ry1 and Ry2 the columns left and
                ' right, each as a fraction of the centre. A centre of 100 with an upper neighbour
                ' of 150 gives Rx1 = 0.5; the signed forms are positive only for brighter
                ' neighbours.
                Rx1 = (imed(1) - imed(4)) / imed(4) : Rx2 = (imed(7) - imed(4)) / imed(4)
                Ry1 = (imed(3) - imed(4)) / imed(4) : Ry2 = (imed(5) - imed(4)) / imed(4)
                RRx1 = Abs(Rx1) : RRx2 = Abs(Rx2)
                RRy1 = Abs(Ry1) : RRy2 = Abs(Ry2)
                ' Sorting ascending leaves the median of the nine values at index 4. For example,
                ' 9, 10, 10, 11, 11, 12, 12, 13, 200 gives D2 = 11, so a single spike does not
                ' raise D2.
                Array.Sort(imed)
                D2 = imed(4)
                ' In a noisy annulus (RDeltaR above 10), the contrast is measured against a band
                ' widened by the deviation. For SDMean 100, RDeltaR 12 and LimitCV 60:
                ' (100-60-18)/(60+18) is about 0.28. In a quiet annulus only pixels darker than
                ' SDMean score, as a plain relative difference.
                If RDeltaR > 10 Then
                    If LimitCV < SDMean Then
                        RsnrDeltaR = (SDMean - LimitCV - 1.5 * RDeltaR) / (LimitCV + 1.5 * RDeltaR)
                    Else
                        RsnrDeltaR = (SDMean - LimitCV + 0.5 * RDeltaR) / (LimitCV - 0.5 * RDeltaR)
                    End If
                Else
                    If LimitCV < SDMean Then RsnrDeltaR = Math.Abs((LimitCV - SDMean) / LimitCV) Else RsnrDeltaR = 0
                End If
                ' RSNR applies the same idea against the outer ring. Pixels brighter than RingMean
                ' give negative values, so they never exceed a positive threshold.
                If DeltaR3 > 15 Then
                    If LimitCV < RingMean Then
                        RSNR = (RingMean - LimitCV - 1.5 * DeltaR3) / (LimitCV + 1.5 * DeltaR3)
                    Else
                        RSNR = (RingMean - LimitCV) / LimitCV
                    End If
                Else
                    RSNR = (RingMean - LimitCV) / LimitCV
                End If
                ' Rm is the relative darkness against the inner disk mean and is 0 for pixels at
                ' or above it. RF is the two-sided relative deviation from the pixel's tile mean.
                If LimitCV < DOGMean Then Rm = Math.Abs((LimitCV - DOGMean) / LimitCV) Else Rm = 0
                RF = Math.Abs((LimitCV - BlockMean(cv, ct)) / LimitCV)
                ' Without bMPO, pixels beyond 2*rc are cleared on a brighter neighbour (half the
                ' saliency criterion) or a strong tile deviation. Ring pixels are cleared on any
                ' large neighbour difference or ring contrast.
                If bMPO = False Then
                    If r3 > R5b2 Then  'noise reduction for twisted disk
                        If Rx1 > 0.5 * cSaliency Or Rx2 > 0.5 * cSaliency Or Ry1 > 0.5 * cSaliency Or Ry2 > 0.5 * cSaliency Or RF > 2 * cSaliency Then
                            imed0(cv, ct) = 0
                        End If
                    End If
                    If r3 > R4c2 And r3 < R5b2 Then
                        If RRx1 > cSaliency Or RRx2 > cSaliency Or RRy1 > cSaliency Or RRy2 > cSaliency Or RSNR > cSaliency Then imed0(cv, ct) = 0
                    End If
                End If
                ' With bMPO, cNbr becomes 0.4 times criterion 10, and the annulus test reaches R6b
                ' instead of R4b.
                If bMPO Then cNbr = Val(GLB.iCriteria(10)) * 0.4
                If bMPO Then OD = R6b2 Else OD = R4b2
                If GLB.MMode = MeasMode.MM Then
                    ' More than 20 bright inner-disk pixels raise the inner-disk threshold by
                    ' 0.15. These values depend only on statistics fixed before the loop, so they
                    ' are the same for every pixel.
                    If cTotal > 20 Then
                        cMMeanPO = cMean + 0.15
                    Else
                        cMMeanPO = cMean
                    End If
                    ' Picks the branch by the gap between inner disk and annulus means relative to
                    ' DOGMean. DOGMean 120 and SDMean 100 give 20/120, about 0.17, which takes the
                    ' first branch.
                    If Math.Abs(DOGMean - SDMean) / DOGMean > 0.1 Then
                        If r3 < OD And r3 > R3b2 Then   'look at hole pattern in Big disk
                            If bMPO = True Then
                                If RRx1 > cNbr Or RRx2 > cNbr Or RRy1 > cNbr Or RRy2 > cNbr Then imed0(cv, ct) = 0
                            Else
                                If RsnrDeltaR > cNbr Then imed0(cv, ct) = 0
                            End If
                        End If
                        If r3 < R3b2 Then  'Big center disk this also looks at center shearing of the noise around center pattern
                            If Rm > 2 * cMMeanPO Or RRx1 > 0.8 * cMMeanPO Or RRx2 > 0.8 * cMMeanPO Or RRy1 > 0.8 * cMMeanPO Or RRy2 > 0.8 * cMMeanPO Then imed0(cv, ct) = 0
                        End If
                    Else
                        If r3 < OD And r3 > R3b2 Then   'look at hole pattern in Big disk
                            If bMPO = True Then
                                If RRx1 > cNbr Or RRx2 > cNbr Or RRy1 > cNbr Or RRy2 > cNbr Then imed0(cv, ct) = 0
                            Else
                                If RsnrDeltaR > cNbr Then imed0(cv, ct) = 0
                            End If
                        End If
                        If r3 < R3b2 Then  'Big center disk this also looks at center shearing of the noise around center pattern
                            If RsnrDeltaR > cMMeanPO Then imed0(cv, ct) = 0
                        End If
                    End If
                Else
                    ' The other mode uses smaller inner bounds. With high contrast, the annulus
                    ' test starts at R1c and the darkness test covers only radius R1b2. Otherwise
                    ' both switch at R2b.
                    If cTotal > 20 Then
                        cMPO = cNbr + 0.1
                    Else
                        cMPO = cNbr
                    End If
                    If Math.Abs(DOGMean - SDMean) / DOGMean > 0.1 Then
                        If r3 < OD And r3 > r2bz Then   'look at hole pattern in Big disk
                            If bMPO = True Then
                                If RRx1 > cNbr Or RRx2 > cNbr Or RRy1 > cNbr Or RRy2 > cNbr Then imed0(cv, ct) = 0
                            Else
                                If RsnrDeltaR > cMPO Then imed0(cv, ct) = 0
                            End If
                        End If
                        If r3 < R1b22 Then  'Big center disk this also looks at center shearing of the noise around center pattern
                            If Rm > cmmm Then imed0(cv, ct) = 0
                        End If
                    Else
                        If r3 < OD And r3 > R2b2 Then   'look at hole pattern in Big disk
                            If bMPO = True Then
                                ' With bMPO and low contrast, pixels beyond R5c must also pass
                                ' RsnrDeltaR at three times cNbr.
                                If r3 < R5c2 Then
                                    If RRx1 > cNbr Or RRx2 > cNbr Or RRy1 > cNbr Or RRy2 > cNbr Then imed0(cv, ct) = 0
                                Else
                                    If RRx1 > cNbr Or RRx2 > cNbr Or RRy1 > cNbr Or RRy2 > cNbr Or RsnrDeltaR > 3 * cNbr Then imed0(cv, ct) = 0
                                End If
                            Else
                                If RsnrDeltaR > cMPO Then imed0(cv, ct) = 0
                            End If
                        End If
                        If r3 < R2b2 Then  'Big center disk this also looks at center shearing of the noise around center pattern
                            If Rm > cmmm Then imed0(cv, ct) = 0
                        End If
                    End If
                End If
                ' DO2 is the squared inner radius of the streak search: R3b in MM mode, R1b
                ' otherwise. The outer limit is R5c.
                If GLB.MMode = MeasMode.MM Then DO2 = R3b2 Else DO2 = r2
                If r3 < R5c2 And r3 > DO2 And Not bMPO Then
                    ' The threshold is the larger of the zone's Mean and the annulus-wide RMPmean.
                    ' Example: ROMP 100, Mean 8 and RMPmean 6 give a threshold of 8, so a median
                    ' of 110 (excess 10) votes.
                    If Mean(ROMParrayC(cv, ct)) < RMPmean Then tThreshold = RMPmean Else tThreshold = Mean(ROMParrayC(cv, ct))
                    RscratchT = D2 - ROMP(ROMParrayC(cv, ct))
                    If RscratchT > tThreshold Then
                        ' Hough voting. A line through the pixel whose normal points at angle
                        ' Theta plus or minus ti lies at distance r*cos(ti) from (xc, yc), so both
                        ' angle rows get one vote at that distance. At ti = 0 both indices
                        ' coincide and the cell gets 2.
                        If cv >= xc And ct >= yc Then
                            ' Theta is the polar angle with cv as the first axis. Each pixel other
                            ' than (xc, yc) falls into exactly one of the four quadrant branches,
                            ' and each adds 0, pi, pi or 2*pi to the arctangent. Setting Theta
                            ' directly when cv = xc avoids a division by zero.
                            If cv = xc Then Theta = PPi / 2 Else Theta = Math.Atan((ct - yc) / (cv - xc))
                            For ti = 0 To 90
                                ' Under Option Strict Off, assigning a Double to an Integer rounds
                                ' to the nearest value. For (xc+30, yc+40), Theta is 53.13 degrees
                                ' and r is 50, so ti = 10 gives ri 49, cRtd 63 and Rtd1 43.
                                ri = Math.Sqrt((cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)) * Math.Cos(ti * Degree)
                                cRtd = Theta / Degree + ti  'cRtd is the angle (row) index as ri is the radius (col) index
                                Rtd1 = Theta / Degree - ti
                                ' Wraps negative angles in this quadrant. The index guard below
                                ' still rejects 0 and anything from 360 up.
                                If Rtd1 < 0 Then Rtd1 = Rtd1 + 360
                                If ri > -1 And ri < 200 And cRtd > 0 And Rtd1 > 0 And cRtd < 360 And Rtd1 < 360 Then
                                    ThetaR(cRtd, ri) = ThetaR(cRtd, ri) + 1
                                    ThetaR(Rtd1, ri) = ThetaR(Rtd1, ri) + 1
                                End If
                            Next ti
                        End If
                        If cv < xc And ct > yc Then
                            Theta = PPi + Math.Atan((ct - yc) / (cv - xc))
                            For ti = 0 To 90
                                ri = Math.Sqrt((cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)) * Math.Cos(ti * Degree)
                                cRtd = Theta / Degree + ti
                                Rtd1 = Theta / Degree - ti
                                If ri > -1 And ri < 200 And cRtd > 0 And Rtd1 > 0 And cRtd < 360 And Rtd1 < 360 Then
                                    ThetaR(cRtd, ri) = ThetaR(cRtd, ri) + 1
                                    ThetaR(Rtd1, ri) = ThetaR(Rtd1, ri) + 1
                                End If
                            Next ti
                        End If
                        If cv <= xc And ct <= yc Then
                            If cv = xc Then Theta = PPi * 1.5 Else Theta = PPi + Math.Atan((ct - yc) / (cv - xc))
                            For ti = 0 To 90
                                ri = Math.Sqrt((cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)) * Math.Cos(ti * Degree)
                                cRtd = Theta / Degree + ti
                                Rtd1 = Theta / Degree - ti
                                If ri > -1 And ri < 200 And cRtd > 0 And Rtd1 > 0 And cRtd < 360 And Rtd1 < 360 Then
                                    ThetaR(cRtd, ri) = ThetaR(cRtd, ri) + 1
                                    ThetaR(Rtd1, ri) = ThetaR(Rtd1, ri) + 1
                                End If
                            Next ti
                        End If
                        If cv > xc And ct < yc Then
                            Theta = 2 * PPi + Math.Atan((ct - yc) / (cv - xc))
                            For ti = 0 To 90
                                ri = Math.Sqrt((cv - xc) * (cv - xc) + (ct - yc) * (ct - yc)) * Math.Cos(ti * Degree)
                                cRtd = Theta / Degree + ti
                                Rtd1 = Theta / Degree - ti
                                ' Wraps angles past 360 in this quadrant back into range.
                                If cRtd > 360 Then cRtd = cRtd - 360
                                If ri > -1 And ri < 200 And cRtd > 0 And Rtd1 > 0 And cRtd < 360 And Rtd1 < 360 Then
                                    ThetaR(cRtd, ri) = ThetaR(cRtd, ri) + 1
                                    ThetaR(Rtd1, ri) = ThetaR(Rtd1, ri) + 1
                                End If
                            Next ti
                        End If
                    End If
                End If
            Next ct
        Next cv
        ' Non-maximum suppression over an 11-by-11 window. Every neighbour not above the centre is
        ' zeroed. Cells are visited in ascending order, so on a tie the cell visited first
        ' survives, and a zeroed cell then only clears other zeros.
        WinA = 5 : WinR = 5
        For ti = 0 To 359
            For ri = 0 To 198
                For dA = -WinA To WinA
                    For dR = -WinR To WinR
                        If ti + dA >= 0 And ri + dR > 0 And ti + dA < 359 And ri + dR < 198 And (dR <> 0 Or dA <> 0) Then
                            If ThetaR(ti + dA, ri + dR) <= ThetaR(ti, ri) Then ThetaR(ti + dA, ri + dR) = 0  '1.So only one (DX,DY)
                        End If
                    Next dR
                Next dA
            Next ri
        Next ti
        ' Collects peaks above GLB.ScratchThreshold. ri runs up to rc*100/125, which is 100 when
        ' rc = 125. Entries start at row 1 of GLB.Scra, holding column 0 as angle, 1 as distance
        ' and 2 as a count.
        PrevTi = 0 : PrevRi = 0 : GLB.Scount = 0
        For ti = 1 To 358
            For ri = 1 To rc * 100 / 125
                PeakVal = ThetaR(ti, ri)
                If PeakVal > GLB.ScratchThreshold Then
                    ' A peak within one step of the previous peak in both indices is merged into
                    ' the latest entry. Peaks at (40, 50) then (41, 51) make one entry with count
                    ' 2; (40, 50) then (45, 50) make two entries.
                    If Math.Abs(ti - PrevTi) > 1 Or Math.Abs(ri - PrevRi) > 1 Then
                        GLB.Scount = GLB.Scount + 1
                        GLB.Scra(GLB.Scount, 0) = ti : GLB.Scra(GLB.Scount, 1) = ri : GLB.Scra(GLB.Scount, 2) = 1
                    Else
                        GLB.Scra(GLB.Scount, 2) = GLB.Scra(GLB.Scount, 2) + 1  'counts although recorded beforehand
                    End If
                    PrevTi = ti : PrevRi = ri
                End If
            Next ri
        Next ti
        ' Both values are rounded to Integers, giving 25 and 120 when rc = 125.
        RsIn = rc * 25 / 125 : RsOut = rc * 120 / 125
        For cv = 0 To 479
            For ct = 0 To 639
                imeds(cv, ct) = 0
            Next ct
        Next cv
        For cr = 1 To GLB.Scount
            ti = GLB.Scra(cr, 0) : ri = GLB.Scra(cr, 1)
            ThetaO = GLB.Scra(cr, 2)
            ' At these angles the sine is zero, so sin(0.1 degrees) stands in to keep the slope
            ' and intercept finite.
            If ti = 0 Or ti = 180 Or ti = 360 Then
                ctanx = Cos(ti * Degree) / Sin(0.1 * Degree)
                ctany = ri / Sin(0.1 * Degree)
            Else
                ' Rewrites p*cos(ti) + z*sin(ti) = ri as z = -ctanx*p + ctany, with p along cv and
                ' z along ct, both measured from (xc, yc).
                ctanx = Cos(ti * Degree) / Sin(ti * Degree)
                ctany = ri / Sin(ti * Degree)
            End If
            ' Substituting into p*p + z*z = RsOut*RsOut gives cA*p*p + cB*p + cC = 0. Its roots
            ' cp1 and cp2 are where the line crosses that circle. For ti 90 and ri 60: cA 1, cB
            ' about 0, cC -10800, so p is plus or minus 104 and z is 60.
            cA = ctanx * ctanx + 1
            cB = -2 * ctanx * ctany
            cC = ctany * ctany - (RsOut * RsOut)
            cp1 = (-cB + Sqrt(cB * cB - 4 * cA * cC)) / 2 / cA
            cp2 = (-cB - Sqrt(cB * cB - 4 * cA * cC)) / 2 / cA
            cz = -ctanx * cp1 + ctany : cF = -ctanx * cp2 + ctany
            ' The empty Then branch drops the line when an endpoint's squared radius is below
            ' R6b2, or the first is above R4c2. The example endpoints give 104*104 + 60*60 =
            ' 14416, between 13456 and 16900, so that line is kept.
            If (cp1) * (cp1) + (cz) * (cz) < R6b2 Or (cp2) * (cp2) + (cF) * (cF) < R6b2 Or (cp1) * (cp1) + (cz) * (cz) > R4c2 Then
            Else
                cC = ctany * ctany - (RsIn * RsIn)
                ' Column 3 is 2 when the line misses the circle of radius RsIn (negative
                ' discriminant) and 1 when it crosses it. In the example, cC = 3600 - 625 gives a
                ' negative discriminant, so the value is 2.
                If cB * cB - 4 * cA * cC < 0 Then cControl = 2 Else cControl = 1
                ' Columns 4 to 7 store the chord ends in image indices: Y on the ct axis, X on the
                ' cv axis.
                GLB.Scra(cr, 3) = cControl : GLB.Scra(cr, 4) = cz + yc
                Y1 = cz + yc : GLB.Scra(cr, 5) = xc + cp1 : X1 = xc + cp1
                GLB.Scra(cr, 6) = cF + yc : Y2 = cF + yc
                GLB.Scra(cr, 7) = xc + cp2 : X2 = xc + cp2
                ' Steps along the axis with the larger extent, so each step moves at most one
                ' pixel on the other axis and the chord has no gaps. Every step also marks the
                ' next pixel across, making the line two pixels wide. Where lines cross, later
                ' labels overwrite earlier ones.
                If (Abs(Y1 - Y2) > Abs(X1 - X2)) Then
                    If Y2 > Y1 Then
                        For ct = Y1 To Y2
                            ' Interpolation always starts from (X1, Y1). Because the formula is
                            ' linear, stepping from Y2 gives the same points.
                            If X1 = X2 Then cv = X1 Else cv = X1 + ((X2 - X1) / (Y2 - Y1)) * (ct - Y1)
                            imeds(cv, ct) = cr : imeds(cv + 1, ct) = cr
                        Next ct
                    Else
                        For ct = Y2 To Y1
                            If X1 = X2 Then cv = X1 Else cv = X1 + ((X2 - X1) / (Y2 - Y1)) * (ct - Y1)
                            imeds(cv, ct) = cr : imeds(cv + 1, ct) = cr
                        Next ct
                    End If
                Else
                    If X2 > X1 Then
                        For cv = X1 To X2
                            If Y1 = Y2 Then ct = Y1 Else ct = Y1 + ((Y2 - Y1) / (X2 - X1)) * (cv - X1)
                            imeds(cv, ct) = cr : imeds(cv, ct + 1) = cr
                        Next cv
                    Else
                        For cv = X2 To X1
                            If Y1 = Y2 Then ct = Y1 Else ct = Y1 + ((Y2 - Y1) / (X2 - X1)) * (cv - X1)
                            imeds(cv, ct) = cr : imeds(cv, ct + 1) = cr
                        Next cv
                    End If
                End If
            End If
        Next cr
        ' Only the copy made at the start is released. All results stay in the class arrays and
        ' GLB.
        rnewimage.Dispose()
    End Sub
End Class
