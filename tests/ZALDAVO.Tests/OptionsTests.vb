''' <summary>Options, Notes, the focus bar, digital zoom and the mode radios.</summary>
Public Class OptionsTests
    Inherits ProgramTests

    ''' <summary>
    ''' This is the My.Forms default instance, so reading Dialog after the form is closed yields a
    ''' new form.
    ''' </summary>
    Private ReadOnly Property Dialog As Options
        Get
            Return Global.ZALDAVO.My.MyProject.Forms.Options
        End Get
    End Property

    <Fact>
    Public Sub SlidersReachTheProbeOkKeepsAndCancelUndoes()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Dialog.Show()
        Assert.Equal("USB 2861 Device", Dialog.lbVideoDevice.Text)
        Assert.Equal("YUY2 (640x480)", Dialog.cbVideoFormat.Text)
        Assert.Equal(GLB.USB28Brightness, Dialog.GTrackBar_Brightness.Value)
        ' A slider move reaches the video control at once, before OK or Cancel.
        Dialog.GTrackBar_Brightness.Value = 100
        Assert.Equal(100, window.AxVideoCap1.Brightness.Value)
        ' Cancel puts the brightness back to the stored GLB value.
        Press(Dialog.btnCancel)
        Assert.Equal(GLB.USB28Brightness, window.AxVideoCap1.Brightness.Value)
        Dialog.Show()
        Dialog.GTrackBar_Contrast.Value = 30
        Press(Dialog.btnOK)
        ' OK writes the choice through SaveSetting under LVIC/PARAS, where the next start reads
        ' it.
        Assert.Equal("30", GetSetting("LVIC", "PARAS", "USB28Contrast"))
        Dialog.Show()
        ' Pressing the label leaves the video contrast at the GLB value, and closing the dialog
        ' keeps the 30 that OK stored.
        Press(Dialog.lblContrast)
        Assert.Equal(GLB.USB28Contrast, window.AxVideoCap1.Contrast.Value)
        Dialog.Close()
        Assert.Equal(30, window.AxVideoCap1.Contrast.Value)
        ' The user guide that ships beside the program goes to the desktop's viewer.
        Assert.True(File.Exists(Path.Combine(GLB.AppPath, "ConnectorViewPlusRevD.pdf")))
        Dialog.Show()
        Press(Dialog.btnUserGuide)
        Dialog.Close()
        Finish()
        ' A stored file name too short to hold a number does not stop Cancel from keeping the rest.
        SaveSetting("LVIC", "PARAS", "fileName0", "a.bmp")
        ' keepSettings keeps the stored settings, so the contrast of 30 saved by OK comes back at
        ' this start.
        window = Start(ProbeShowing("01_clean.png"), keepSettings:=True)
        Assert.Equal(30, window.AxVideoCap1.Contrast.Value)
        ' formatNumber is taken before Cancel, which must leave it unchanged and non-zero despite
        ' the short fileName0.
        Dim format = GLB.formatNumber
        Dialog.Show()
        Press(Dialog.btnCancel)
        Assert.Equal(format, GLB.formatNumber)
        Assert.NotEqual(0, format)
    End Sub

    <Fact>
    Public Sub ChoicesReachTheRestOfTheProgram()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Dialog.Show()
        ' With bDog still off, extended reporting alone leaves Notes disabled; once bDog is set,
        ' the same choice enables it.
        Dialog.RBExtendR.Checked = True
        Press(Dialog.btnOK)
        Assert.False(window.btnNotes.Enabled)
        GLB.bDog = True
        Dialog.Show()
        ' Timer_Dog is stopped before the choices are set, as it is again in the Vimicro test.
        Dialog.Timer_Dog.Enabled = False
        Dialog.CheckBoxFB.Checked = True
        Dialog.chSum.Checked = True
        Dialog.RadioButton3.Checked = True
        Dialog.txtBase.Text = "Face"
        Dialog.txtSN.Text = "0007"
        Dialog.RadioButton5.Checked = True
        Dialog.txtReport.Text = "Log"
        Dialog.RBExtendR.Checked = True
        Press(Dialog.btnOK)
        Assert.True(window.btnNotes.Enabled)
        Assert.True(window.PBar1.Visible)
        Assert.True(window.bSummary)
        ' The report name from txtReport becomes an .xls file inside the image folder.
        Assert.Equal(GLB.filePath & "\Log.xls", window.sumFile)
        Key(window, Keys.F10)
        ' With base "Face" and serial "0007" set, the next F10 save is named Face0007.png.
        Assert.True(File.Exists(Path.Combine(GLB.filePath, "Face0007.png")))
        Dialog.Show()
        Dialog.CheckBoxDis.Checked = True
        Dialog.RBStandardR.Checked = True
        Press(Dialog.btnOK)
        ' Turning on CheckBoxDis and standard reporting leaves one zone and disables both Live and
        ' Notes.
        Assert.Equal(1, GLB.Zones)
        Assert.False(window.RB_Live.Enabled)
        Assert.False(window.btnNotes.Enabled)
    End Sub

    <Fact>
    Public Sub VimicroFormatsSwitchTheViewAndWideViewCapturesInTwoSteps()
        ' The probe name is read at start, so it is set before Start and cleared right after, so
        ' later tests see the default device.
        Environment.SetEnvironmentVariable("PROBE_NAME", "Vimicro USB Camera")
        Dim window = Start(ProbeShowing("01_clean.png"))
        Environment.SetEnvironmentVariable("PROBE_NAME", Nothing)
        Assert.True(GLB.bCMOS)
        Dialog.Show()
        Dialog.Timer_Dog.Enabled = False
        ' As a Vimicro probe, four video formats are offered.
        Assert.Equal(4, Dialog.cbVideoFormat.Items.Count)
        Dialog.cbVideoFormat.SelectedIndex = 1
        Press(Dialog.btnOK)
        ' Format index 1 sets video format 17 and shows the Digital Zoom group.
        Assert.Equal(17, window.AxVideoCap1.VideoFormat)
        Assert.True(window.GroupBox_DZ.Visible)
        Dialog.Show()
        Dialog.Timer_Dog.Enabled = False
        Dialog.cbVideoFormat.SelectedIndex = 2
        Dialog.CheckBoxWV.Checked = True
        Press(Dialog.btnOK)
        Assert.True(GLB.b200)
        ' In wide view Digital Zoom is off, as unticking wide view turns it on; closing by the title
        ' bar undoes the unticking.
        Dialog.Show()
        Dialog.Timer_Dog.Enabled = False
        Assert.False(Dialog.btnZoom.Enabled)
        Dialog.CheckBoxWV.Checked = False
        Assert.True(Dialog.btnZoom.Enabled)
        ' Closing by the title bar keeps wide view on and zoom off, undoing the unticking.
        Dialog.Close()
        Assert.True(GLB.b200)
        Assert.False(GLB.bZoom)
        Using frame = Image.FromHbitmap(window.AxVideoCap1.SnapShot2HBITMAP())
            ' In wide view, snapshots come at 1280×960.
            Assert.Equal(New Size(1280, 960), frame.Size)
        End Using
        ' F11 enters calibration. In wide view, Capture first reads Zoom, then Test, and only the
        ' second press freezes the frame.
        Key(window, Keys.F11)
        Assert.Equal("Zoom", window.btnCap.Text)
        Press(window.btnCap)
        Assert.Equal("Test", window.btnCap.Text)
        Press(window.btnCap)
        Assert.True(GLB.ImageFroze)
        Assert.Equal("Zoom", window.btnCap.Text)
    End Sub

    <Fact>
    Public Sub NotesComeBackAndKeptOnesSurviveARestart()
        Dim window = Start(ProbeShowing("01_clean.png"))
        GLB.bDog = True
        GLB.AnalysisReportFormat = 1
        ' Report format 1 with bDog on lets Notes open.
        Press(window.btnNotes)
        Dim notes = Global.ZALDAVO.My.MyProject.Forms.frmNotes
        notes.txtCompany.Text = "ACME"
        notes.chCompany.Checked = True
        notes.txtLocation.Text = "Lab 2"
        ' Closing keeps every field for the session. After a restart only ticked fields such as
        ' the company survive, and the location comes back empty.
        notes.Close()
        Press(window.btnNotes)
        notes = Global.ZALDAVO.My.MyProject.Forms.frmNotes
        Assert.Equal("Lab 2", notes.txtLocation.Text)
        Finish()
        window = Start(ProbeShowing("01_clean.png"), keepSettings:=True)
        GLB.bDog = True
        Press(window.btnNotes)
        notes = Global.ZALDAVO.My.MyProject.Forms.frmNotes
        Assert.Equal("ACME", notes.txtCompany.Text)
        Assert.True(notes.chCompany.Checked)
        Assert.Equal("", notes.txtLocation.Text)
        ' btnDelNote clears the kept note.
        Press(notes.btnDelNote)
        Assert.Equal("", notes.txtCompany.Text)
    End Sub

    <Fact>
    Public Sub FocusBarFollowsSharpnessAndAClickTakesThePeak()
        ' A sharp frame and a blurred frame let the focus bar move; twelve samples 250 ms apart
        ' must spread by more than 20.
        Dim window = Start(ProbeShowing("01_clean.png", "03_blurred.png"))
        GLB.bBar = True
        Dim seen As New List(Of Integer)
        For i = 1 To 12
            Pump(250)
            seen.Add(window.PBar1.Value)
        Next
        Assert.True(seen.Max() - seen.Min() > 20)
        ' The peak is read before the click, which stores it as FocusMaxPoint and clears
        ' firsttestfocus.
        Dim peak = CSng(Field(window, "pMaxcurrent"))
        Press(window.PBar1)
        Assert.Equal(CLng(peak), GLB.FocusMaxPoint)
        Assert.False(CBool(Field(window, "firsttestfocus")))
    End Sub

    <Fact>
    Public Sub DigitalZoomResizesPansAndCentres()
        Dim window = Start(ProbeShowing("01_clean.png"))
        window.GroupBox_DZ.Visible = True
        ' A zoom of 20 gives the video control a width of 1280 and enables panning.
        window.GTrackBar_Zoom.Value = 20
        Assert.Equal(1280, window.AxVideoCap1.Width)
        Assert.True(window.btnZoomLeft.Enabled)
        Press(window.btnZoomRight)
        Assert.Equal(1, window.AxVideoCap1.Left)
        Hold(window.btnZoomDown, 700)
        Assert.True(window.AxVideoCap1.Top >= 4)
        Press(window.btnCenter)
        ' btnCenter puts the video control back at one fixed location.
        Assert.Equal(New Point(-317, -213), window.AxVideoCap1.Location)
    End Sub

    <Fact>
    Public Sub ModeRadiosAndTheCaptureBoxSetWhatAnalyzeUses()
        Dim window = Start(ProbeShowing("01_clean.png"))
        ' Without bDog, Frozen gives HLite 0 and leaves Analyze disabled. With bDog on, Live gives
        ' 1 and Frozen gives 2.
        window.RB_Frozen.Checked = True
        Assert.Equal(0, GLB.HLite)
        Assert.False(window.btnAnalyze.Enabled)
        GLB.bDog = True
        window.RB_Live.Checked = True
        Assert.Equal(1, GLB.HLite)
        window.RB_Frozen.Checked = True
        Assert.Equal(2, GLB.HLite)
        Assert.True(window.btnAnalyze.Enabled)
        window.RB_MM.Checked = True
        Assert.Equal(1, GLB.MMode)
        ' MPO turns on both bMPO and calibration, and greys TDS1 on the results form.
        window.RB_MPO.Checked = True
        Assert.True(window.bMPO)
        Assert.True(GLB.bCali)
        Assert.Equal(Color.LightGray, Global.ZALDAVO.My.MyProject.Forms.Form6.TDS1.BackColor)
        window.RB_SM.Checked = True
        Assert.Equal(0, GLB.MMode)
        Assert.False(window.bMPO)
        ' The capture box switches SSOption between 2 when ticked and 1 when cleared.
        window.CheckBoxCap.Checked = True
        Assert.Equal(2, GLB.SSOption)
        window.CheckBoxCap.Checked = False
        Assert.Equal(1, GLB.SSOption)
    End Sub
End Class
