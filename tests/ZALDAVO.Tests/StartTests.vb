Imports R = ZALDAVO.My.Resources.Resources

''' <summary>The start, the probe coming and going, and what a restart keeps.</summary>
Public Class StartTests
    Inherits ProgramTests

    <Fact>
    Public Sub StartsWithLiveVideoAndTheDongleRefused()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Assert.Equal(R.NoDongle1, Shown.Single())
        Assert.False(GLB.bDog)
        Assert.False(window.btnAnalyze.Enabled)
        Assert.False(window.btnNotes.Enabled)
        Assert.Equal("USB 2861 Device", GLB.deviceName)
        Assert.False(window.PictureBox3.Visible)
        Assert.Equal(GLB.USB28Brightness, window.AxVideoCap1.Brightness.Value)
        Assert.Equal("0", GLB.iCriteria(12))
        Assert.Equal(R.NoLimit, GLB.iCriteria(14))
        Using frame = Image.FromHbitmap(window.AxVideoCap1.SnapShot2HBITMAP())
            Assert.Equal(New Size(640, 480), frame.Size)
        End Using
    End Sub

    <Fact>
    Public Sub UnpluggedProbeShowsTheNoProbePictureAndPluggedAgainIsSetUp()
        Dim probe = ProbeShowing("01_clean.png")
        Dim window = Start(probe)
        Directory.Move(probe, probe & ".away")
        Pump(1200)
        Assert.True(window.PictureBox3.Visible)
        Assert.False(window.GroupBox_Main.Visible)
        Assert.Equal(R.NoProbe1, window.ToolStripStatusLabel0.Text)
        Directory.Move(probe & ".away", probe)
        Pump(1200)
        Assert.False(window.PictureBox3.Visible)
        Assert.True(window.GroupBox_Main.Visible)
        Assert.Equal("USB 2861 Device", Global.ZALDAVO.My.MyProject.Forms.Options.lbVideoDevice.Text)
    End Sub

    <Fact>
    Public Sub ARestartKeepsTheSettingsAndTheWindowState()
        Dim window = Start(ProbeShowing("01_clean.png"))
        GLB.fileBase = "Face"
        window.sFileLine = 12
        Dim folder = GLB.filePath
        Finish()
        Assert.Equal("0", GetSetting("LVIC", "PARAS", "isZoomed"))
        window = Start(ProbeShowing("01_clean.png"), keepSettings:=True)
        Assert.Equal("Face", GLB.fileBase)
        Assert.Equal(folder, GLB.filePath)
        Assert.Equal(12, window.sFileLine)
    End Sub
End Class
