Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    <Fact>
    Public Sub StartsWithLiveVideoAndTheDongleRefused()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Assert.Equal(Global.ZALDAVO.My.Resources.NoDongle1, Shown.Single())
        Assert.False(GLB.bDog)
        Assert.False(window.btnAnalyze.Enabled)
        Assert.False(window.btnNotes.Enabled)
        Assert.Equal("USB 2861 Device", GLB.deviceName)
        Assert.False(window.PictureBox3.Visible)
        Assert.Equal("0", GLB.iCriteria(12))
        Assert.Equal(Global.ZALDAVO.My.Resources.NoLimit, GLB.iCriteria(14))
    End Sub
End Class
