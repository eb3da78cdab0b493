''' <summary>Freeze and Live, locating the fibre, the zone and ring overlays, manual centring and calibration.</summary>
Public Class LocateTests
    Inherits ProgramTests

    <Fact>
    Public Sub FreezeLocatesTheFibreAndLiveReturnsToVideo()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Press(window.btnLive)
        Assert.True(window.PictureBox1.Visible)
        Assert.InRange(window.xc, 233, 239)
        Assert.InRange(window.yc, 319, 325)
        Assert.InRange(CInt(Field(window, "Zsize")), 195, 205)
        Assert.Equal(0, GLB.ErrCode)
        Assert.Equal(Global.ZALDAVO.My.Resources.Liv, window.btnLive.Text)
        Assert.Equal(Global.ZALDAVO.My.Resources.ManualZone, GLB.fileName_noPath)
        ' The red zone circle is drawn round the fibre, through the cladding's edge.
        Dim shown = CType(window.PictureBox1.Image, Bitmap)
        Assert.Equal(Color.Red.ToArgb(), shown.GetPixel(window.yc, window.xc - 100).ToArgb())
        Press(window.btnLive)
        Assert.False(window.PictureBox1.Visible)
        Assert.Equal(Global.ZALDAVO.My.Resources.Frozen, window.btnLive.Text)
        ' A hair across the whole frame does not hide the fibre.
        Dim probe = NewFolder()
        CleanWithLine(probe, 40, 0, 100, 639, 100)
        Finish()
        window = Start(probe)
        Press(window.btnLive)
        Assert.Equal(0, GLB.ErrCode)
        Assert.InRange(window.xc, 233, 239)
        Assert.InRange(window.yc, 319, 325)
    End Sub

    <Fact>
    Public Sub FramesWithoutAFibreFallBackWithTheirErrorCodes()
        Dim probe = NewFolder()
        Plain(probe, 128)
        Dim window = Start(probe)
        Press(window.btnLive)
        Assert.Equal(31, GLB.ErrCode)
        Assert.Equal(180, CInt(Field(window, "Zsize")))
        ' Edges everywhere: too dirty to find the fibre.
        Dim noise As New Random(1)
        Using frame As New Bitmap(640, 480)
            For x = 0 To 639
                For y = 0 To 479
                    Dim grey = noise.Next(256)
                    frame.SetPixel(x, y, Color.FromArgb(grey, grey, grey))
                Next
            Next
            frame.Save(Path.Combine(probe, "plain.png"), Imaging.ImageFormat.Png)
        End Using
        window.AxVideoCap1.Start()
        Press(window.btnLive)
        Press(window.btnLive)
        Assert.Equal(32, GLB.ErrCode)
        ' The next frame starts without the old error: a fibre found clears it.
        Press(window.btnLive)
        File.Delete(Path.Combine(probe, "plain.png"))
        File.Copy(Path.Combine(SampleFrames, "01_clean.png"), Path.Combine(probe, "clean.png"))
        window.AxVideoCap1.Start()
        Press(window.btnLive)
        Assert.Equal(0, GLB.ErrCode)
    End Sub

    <Fact>
    Public Sub RingOverlayArrowsAndSizeSliderMoveTheZones()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Key(window, Keys.F11)
        Dim xc = window.xc, yc = window.yc, size = CInt(Field(window, "Zsize"))
        Press(window.btnRing)
        Assert.Equal(Global.ZALDAVO.My.Resources.Ring, window.btnRing.Text)
        Assert.Equal(Color.Blue.ToArgb(), CType(window.PictureBox1.Image, Bitmap).GetPixel(window.yc, window.xc - size).ToArgb())
        Press(window.btnUp)
        Press(window.btnLeft)
        Assert.Equal(xc - 1, window.xc)
        Assert.Equal(yc - 1, window.yc)
        ' Held down, an arrow keeps moving the centre.
        Hold(window.btnDown, 700)
        Assert.True(window.xc > xc + 1)
        window.GTrackBar_MZA.Value = 10
        Assert.Equal(size + 10, CInt(Field(window, "Zsize")))
        Press(window.btnReset)
        Assert.Equal(size, CInt(Field(window, "Zsize")))
    End Sub

    <Fact>
    Public Sub ManualCalibrationMovesTheCentreByMouseUntilItsExit()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Key(window, Keys.F11)
        Assert.True(GLB.bCali)
        Assert.True(window.GroupBox_MZA.Visible)
        Drag(window.PictureBox1, window.PictureBox1.Width \ 4, window.PictureBox1.Height \ 4)
        Assert.Equal(160, window.yc)
        Assert.Equal(120, window.xc)
        Press(window.btnExit2Live)
        Assert.False(GLB.bCali)
        Assert.False(window.GroupBox_MZA.Visible)
        Assert.False(window.PictureBox1.Visible)
    End Sub

    <Fact>
    Public Sub CaptureButtonWithItsBoxOffFreezesAFrameThatAnalyzeAccepts()
        Dim window = Start(ProbeShowing("01_clean.png"))
        GLB.bDog = True
        ClickOnShow(window.RB_Frozen)
        ClickOnShow(window.btnAnalyze)
        Assert.Equal("Please Freeze Image before Analyze", Shown.Last())
        ' Calibrate: the centre dragged a little off the fibre's, then Capture and Analyze, which
        ' keeps that centre: the cladding's edge then falls in the zones and fails.
        Key(window, Keys.F11)
        Drag(window.PictureBox1, 326, 240)
        ClickOnShow(window.btnCap)
        Assert.True(GLB.ImageFroze)
        ClickOnShow(window.btnAnalyze)
        Assert.True(Global.ZALDAVO.My.MyProject.Forms.Form6.Visible)
        Assert.Equal(Global.ZALDAVO.My.Resources.FAIL, Global.ZALDAVO.My.MyProject.Forms.Form6.PF.Text)
        Assert.Equal(326, window.yc)
        Assert.Equal(240, window.xc)
    End Sub
End Class
