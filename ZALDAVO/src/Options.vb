' Edits the camera and capture settings kept in shared module variables: video format, brightness
' and contrast, saved-image naming and type, and the summary report file. Options_Load copies
' those values into the controls and then snapshots the controls and variables into the original_*
' fields. Control events change some camera properties and shared variables at once, before
' anything is applied. Apply commits the controls to the shared variables, the registry and the
' main form; FormClosing calls Reset to restore the snapshot unless Apply or btnZoom_Click set
' bSaveChanges. While the dialog is open, Main.Timer1 is stopped and Timer_Dog calls CheckDog3 on
' each tick.
Imports System.IO
Public Class Options
    ''' <summary>
    ''' Combo index that the video-format settings were last committed for. Apply reruns its format
    ''' switch only when the current index differs, then records the new index, so a second Apply
    ''' with no new choice skips the switch.
    ''' </summary>
    Private SelectedIndex0 As Integer
    ''' <summary>
    ''' Snapshot of the text boxes, taken at the end of Options_Load; Reset writes these back.
    ''' </summary>
    Private Original_txtbase As String
    Private Original_txtSN As String
    Private Original_txtReport As String
    Private Original_txtfilePath As String

    ''' <summary>
    ''' Set by Apply and by Zoom. While False, FormClosing calls Reset.
    ''' </summary>
    Private bSaveChanges As Boolean = False

    'original values
    Private original_b200 As Boolean
    Private original_b640 As Boolean
    Private original_videoformat As Int32
    Private original_brightness As Int32
    Private original_contrast As Int32
    Private original_filetype As Int32
    Private original_checkboxdisE As Boolean
    Private original_checkboxdisC As Boolean
    Private original_RBStandardE As Boolean
    Private original_RBStandardC As Boolean
    Private original_RBExtendedE As Boolean
    Private original_RBExtendedC As Boolean
    Private original_reporttype As Int32
    Private original_chsumE As Boolean
    Private original_chsumC As Boolean
    Private original_checkboxfre As Boolean
    Private original_checkboxcap As Boolean
    Private original_formatnumber As Int32
    Private original_formatname As String
    Private original_bzoom As Boolean
    Private original_checkboxwvE As Boolean
    Private original_checkboxwvC As Boolean

    ''' <summary>
    ''' Rolls back unless Apply ran or zoom was chosen. btnZoom_Click sets bSaveChanges so its
    ''' pending state survives the close.
    ''' </summary>
    Private Sub Options_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reset runs first. Its slider assignments raise ValueChanged, which pushes the restored
        ' values to the camera.
        If bSaveChanges = False Then
            Reset()
        End If

        ' BValue and CValue hold the committed values. When a slider still differs from them, the
        ' camera is set back to the committed value; after Apply they match, so nothing is sent.
        If BValue <> GTrackBar_Brightness.Value Then
            Main.AxVideoCap1.Brightness.Value = BValue
        End If
        If CValue <> GTrackBar_Contrast.Value Then
            Main.AxVideoCap1.Contrast.Value = CValue
        End If
        ' Reverses the timer switch made in Options_Load: the dongle poll stops and the main
        ' form's timer resumes.
        Timer_Dog.Enabled = False
        Main.Timer1.Enabled = True
        ' The criteria window that Options owns closes with it, as on .NET, so that Criteria opens a new one.
        For Each owned In OwnedForms
            owned.Close()
        Next

    End Sub

    ''' <summary>
    ''' Fills the controls from the shared variables, then records the snapshot. Order matters here.
    ''' Assigning cbVideoFormat.SelectedIndex and CheckBoxWV.Checked raises their change handlers,
    ''' which adjust other controls and variables, and the lines after each assignment override
    ''' those adjustments. The snapshot is taken last so it holds the final state.
    ''' </summary>
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An error skips only its own statement, so the snapshot that Reset restores from is still
        ' taken.
        On Error Resume Next

        ' Cleared on each load so that closing without Apply rolls back, even if an earlier
        ' showing set it.
        bSaveChanges = False
        Main.Timer1.Enabled = False
        Timer_Dog.Enabled = True
        txtFilePath.Text = filePath
        lbVideoDevice.Text = deviceName
        cbVideoFormat.Items.Clear()

        ' btnCriteria stays disabled when bDog is False; nothing else in this class enables it.
        If bDog = False Then
            btnCriteria.Enabled = False
        End If
        ' Without bCMOS only the 640x480 entry is offered, and cbVideoFormat_SelectedIndexChanged
        ' does nothing, so this branch sets the dependent controls itself.
        If bCMOS = False Then
            cbVideoFormat.Items.Add("YUY2 (640x480)")
            cbVideoFormat.SelectedIndex = 0
            CheckBoxWV.Checked = False
            CheckBoxWV.Enabled = False

            ' CheckBoxDis is checked exactly when Zones is 1, which matches Apply setting Zones to
            ' 1 or 0 from this box.
            If Zones = 1 Then
                CheckBoxDis.Checked = True
            Else
                CheckBoxDis.Checked = False
            End If

            chSum.Checked = Main.bSummary
            btnZoom.Enabled = False
        Else
            cbVideoFormat.Items.Add("YUY2 (640x480)")
            cbVideoFormat.Items.Add("YUY2 (800x600)")
            cbVideoFormat.Items.Add("YUY2 (1280x960)")
            cbVideoFormat.Items.Add("YUY2 (1600x1200)")
            chSum.Checked = Main.bSummary

            ' Each formatNumber maps to one combo index: 12 to 0, 17 to 1, 19 to 2 and 24 to 3.
            ' Apply and cbVideoFormat_SelectedIndexChanged use the same pairs. Any other
            ' formatNumber leaves no item selected after Items.Clear, so SelectedIndex0 becomes
            ' -1.
            Select Case formatNumber
                Case 12			'640X480
                    cbVideoFormat.SelectedIndex = 0
                    formatName = "YUY2 (640x480)"
                    CheckBoxWV.Checked = False
                    CheckBoxWV.Enabled = False
                    If Zones = 1 Then
                        CheckBoxDis.Checked = True
                    Else
                        CheckBoxDis.Checked = False
                    End If
                    btnZoom.Enabled = False
                    btnManualAdjust.Enabled = True
                ' Formats 17 and 24 disable the wide-view, display, summary and manual-adjust
                ' controls. btnZoom keeps the state that cbVideoFormat_SelectedIndexChanged gave
                ' it when SelectedIndex was assigned just above.
                Case 17 '800X600
                    cbVideoFormat.SelectedIndex = 1
                    formatName = "YUY2 (800x600)"
                    CheckBoxWV.Enabled = False
                    CheckBoxDis.Enabled = False
                    chSum.Enabled = False
                    btnManualAdjust.Enabled = False
                ' For index 2, b200 decides the layout. With b200, the checked wide-view box keeps
                ' the 640-style controls. Without it, zoom is offered and the display and summary
                ' boxes are disabled.
                Case 19 'HDTV720
                    cbVideoFormat.SelectedIndex = 2
                    formatName = "YUY2 (1280x960)"
                    CheckBoxWV.Enabled = True
                    ' Checking CheckBoxWV here raises CheckBoxWV_CheckedChanged. Because
                    ' formatNumber is 19, that handler enables the feature controls and sets b200
                    ' True, b640 False and bZoom False.
                    If b200 Then
                        CheckBoxWV.Checked = True
                        btnZoom.Enabled = False
                        If Zones = 1 Then
                            CheckBoxDis.Checked = True
                        Else
                            CheckBoxDis.Checked = False
                        End If
                        chSum.Checked = Main.bSummary
                        btnManualAdjust.Enabled = True

                    Else
                        CheckBoxDis.Enabled = False
                        chSum.Enabled = False
                        btnZoom.Enabled = True
                        btnManualAdjust.Enabled = False

                    End If
                Case 24 '1600X1200
                    cbVideoFormat.SelectedIndex = 3
                    formatName = "YUY2 (1600x1200)"
                    CheckBoxWV.Enabled = False
                    CheckBoxDis.Enabled = False
                    chSum.Enabled = False
                    btnManualAdjust.Enabled = False
            End Select
        End If
        ' Recorded after the selection above, so Apply sees a format change only when the user
        ' picks another entry.
        SelectedIndex0 = cbVideoFormat.SelectedIndex

        ' Slider limits come from the camera. If assigning Value raises ValueChanged, the handler
        ' sends the same value straight back to the camera.
        GTrackBar_Brightness.MinValue = Main.AxVideoCap1.Brightness.Min
        GTrackBar_Brightness.MaxValue = Main.AxVideoCap1.Brightness.Max
        GTrackBar_Brightness.Value = BValue
        GTrackBar_Contrast.MinValue = Main.AxVideoCap1.Contrast.Min
        GTrackBar_Contrast.MaxValue = Main.AxVideoCap1.Contrast.Max
        GTrackBar_Contrast.Value = CValue

        ' fileType 0 to 3 selects .bmp, .jpg, .png and .gif, the same order Apply uses. Any other
        ' value leaves the radio buttons as they were.
        Select Case fileType
            Case 0
                RadioButton1.Checked = True
            Case 1
                RadioButton2.Checked = True
            Case 2
                RadioButton3.Checked = True
            Case 3
                RadioButton4.Checked = True
        End Select

        txtBase.Text = fileBase
        ' Suggests the next serial: the four characters before the last four of fileName0 are read
        ' as a number and incremented. For "IMG0041.bmp" (11 characters), Mid starts at 4, reads
        ' "0041" and gives "0042". Non-numeric text gives Val 0 and so "0001". A name under eight
        ' characters makes Mid raise; the statement is skipped and txtSN keeps its text.
        txtSN.Text = Format(Val(Mid(fileName0, Len(fileName0) - 7, 4)) + 1, "0000")

        CheckBoxFB.Checked = bBar
        ' ReportType 1 selects RadioButton5, the .xls report in Apply and btnNew_Click. Any other
        ' value selects RadioButton6, the .txt report.
        If ReportType = 1 Then
            RadioButton5.Checked = True
            RadioButton6.Checked = False
        Else
            RadioButton5.Checked = False
            RadioButton6.Checked = True
        End If
        txtReport.Text = ReportBase
        If AnalysisReportFormat = 0 Then
            RBStandardR.Checked = True
        Else
            RBExtendR.Checked = True
        End If

        ' Global flag set once the controls are filled; nothing in this class clears it.
        OptionFormLoaded = True

        ' Read here, after the format branch and its change handler have settled the wide-view
        ' box. Reset restores these two values before anything else.
        original_checkboxwvE = CheckBoxWV.Enabled
        original_checkboxwvC = CheckBoxWV.Checked


        ' b200, b640, formatNumber, formatName and bZoom are captured with the controls because
        ' the change handlers modify them before Apply.
        Original_txtbase = txtBase.Text
        Original_txtSN = txtSN.Text
        Original_txtReport = txtReport.Text
        Original_txtfilePath = txtFilePath.Text
        original_b200 = b200
        original_b640 = b640
        original_videoformat = cbVideoFormat.SelectedIndex
        original_brightness = GTrackBar_Brightness.Value
        original_contrast = GTrackBar_Contrast.Value
        original_filetype = fileType
        original_checkboxdisE = CheckBoxDis.Enabled
        original_checkboxdisC = CheckBoxDis.Checked
        original_RBStandardE = RBStandardR.Enabled
        original_RBStandardC = RBStandardR.Checked
        original_RBExtendedE = RBExtendR.Enabled
        original_RBExtendedC = RBExtendR.Checked
        original_reporttype = ReportType
        original_chsumE = chSum.Enabled
        original_chsumC = chSum.Checked
        original_formatnumber = formatNumber
        original_formatname = formatName
        original_bzoom = bZoom
    End Sub

    ''' <summary>
    ''' Polled by Timer_Dog. Queries the dongle through Main.AxU. Unless the call returns 0 and
    ''' memdata equals the fixed text, it unchecks and disables the frame bar, wide-view and summary
    ''' options. On success it only re-enables options for the current mode; it never checks a box.
    ''' </summary>
    Private Sub CheckDog3()
        Dim n As Integer
        n = Main.AxU.OperateDog()

        If n <> 0 Or Main.AxU.memdata <> "pelratec" Then
            CheckBoxFB.Checked = False
            CheckBoxFB.Enabled = False
            CheckBoxFB.Checked = False
            CheckBoxWV.Enabled = False
            CheckBoxWV.Checked = False
            chSum.Enabled = False
            chSum.Checked = False


        Else
            ' b640 is tested first. With neither flag set, as in the zoomed formats, nothing is
            ' enabled here.
            If b640 Then
                CheckBoxFB.Enabled = True
                CheckBoxDis.Enabled = True
                chSum.Enabled = True

            ElseIf b200 Then
                CheckBoxDis.Enabled = True
                CheckBoxWV.Enabled = True
                chSum.Enabled = True

            End If
        End If


    End Sub

    ''' <summary>
    ''' Commits the dialog, with Main.Timer1 off while the main form is changed and on again at the
    ''' end. Steps run in this order: brightness and contrast, video format, file type and serial,
    ''' report format, display zones, live or frozen mode, zoom and view size, report file, frame
    ''' bar. The format step must precede the zoom step because it sets bZoom, which the zoom step
    ''' reads.
    ''' </summary>
    Private Sub Apply()
        'Apply Clicked
        Dim sFormat As String

        ' Makes FormClosing skip Reset, so OK keeps the applied values.
        bSaveChanges = True
        Main.Timer1.Enabled = False
        BValue = GTrackBar_Brightness.Value
        CValue = GTrackBar_Contrast.Value
        ' Stored under separate registry names for the two camera types, so each type keeps its
        ' own brightness and contrast.
        If bCMOS Then
            SaveSetting("LVIC", "PARAS", "VimBrightness", CStr(BValue))
            SaveSetting("LVIC", "PARAS", "VimContrast", CStr(CValue))
        Else
            SaveSetting("LVIC", "PARAS", "USB28Brightness", CStr(BValue))
            SaveSetting("LVIC", "PARAS", "USB28Contrast", CStr(CValue))
        End If

        ' Only a new combo index reconfigures the camera. With the same index, only bZoom is
        ' recomputed in the Else branch.
        If cbVideoFormat.SelectedIndex <> SelectedIndex0 Then
            Select Case cbVideoFormat.SelectedIndex
                Case 0
                    formatNumber = 12
                    b200 = False : b640 = True : bZoom = False
                    formatName = "YUY2 (640x480)"

                Case 1
                    formatNumber = 17
                    b200 = False : b640 = False : bZoom = True
                    formatName = "YUY2 (800x600)"
                    ' SaveRatio is the chosen width over 640: 800/640 = 5/4, 1280/640 = 2 and
                    ' 1600/640 = 5/2.
                    SaveRatio = 5 / 4

                Case 2


                    formatNumber = 19
                    b200 = False : b640 = False : bZoom = True
                    ' For index 2, a checked wide-view box turns the 1280x960 mode into b200
                    ' without zoom. Unchecked, index 2 is a zoomed format like 17 and 24.
                    If CheckBoxWV.Checked Then
                        b200 = True : bZoom = False
                    End If
                    formatName = "YUY2 (1280x960)"
                    SaveRatio = 2
                Case 3
                    formatNumber = 24
                    b200 = False : b640 = False : bZoom = True
                    formatName = "YUY2 (1600x1200)"
                    SaveRatio = 5 / 2
            End Select
            SelectedIndex0 = cbVideoFormat.SelectedIndex

            ' When bCali is set, calibration on the main form is ended before the format changes.
            If bCali Then
                Main.CaliExit()
                Main.GroupBox_MZA.Visible = False
            End If

            ' The b640 and b200 modes run at frame rate 30 with live and frozen choices. Zoomed
            ' formats disable those choices and show the zoom group.
            If b640 Or b200 Then
                Main.AxVideoCap1.FrameRate = 30
                Main.RB_Live.Enabled = True
                Main.RB_Frozen.Enabled = True
            Else
                Main.RB_Live.Enabled = False
                Main.RB_Frozen.Enabled = False
                ' Leaves the wide-view box alone for format 19, so its state can still switch b200
                ' there.
                If formatNumber <> 19 Then
                    CheckBoxWV.Checked = False
                    CheckBoxWV.Enabled = False
                End If

                Main.GroupBox_DZ.Visible = True
            End If
            ' With both flags False neither view method runs; the zoom step below sets the camera
            ' format instead.
            If b640 Then
                Main.NormalViewVF()
            ElseIf b200 Then
                Main.WideViewVF()
            End If
        Else
            ' With format 19 unchanged, bZoom is made to follow b200 again, since
            ' CheckBoxWV_CheckedChanged may have flipped it. This is skipped while ImageExplore is
            ' True.
            If (formatNumber = 19) And (ImageExplore = False) Then
                If b200 Then
                    bZoom = False
                Else
                    bZoom = True

                End If
            End If
        End If
        Main.bSummary = chSum.Checked
        fileBase = txtBase.Text

        If RadioButton1.Checked = True Then
            fileEXE = ".bmp"
            fileType = 0
        ElseIf RadioButton2.Checked Then
            fileEXE = ".jpg"
            fileType = 1
        ElseIf RadioButton3.Checked Then
            fileEXE = ".png"
            fileType = 2
        ElseIf RadioButton4.Checked Then
            fileEXE = ".gif"
            fileType = 3
        End If

        ' Keeps fileName0's prefix and its last four characters, and inserts the serial minus one,
        ' so the next Options_Load shows the same txtSN again. Example: "IMG0041.bmp" with txtSN
        ' "0042" stays "IMG0041.bmp"; with txtSN "0001" it becomes "IMG0000.bmp". The last four
        ' characters come from the old name, not from fileEXE.
        sFormat = fileName0.Substring(0, fileName0.Length - 8)
        fileName0 = sFormat & Format(Val(txtSN.Text) - 1, "0000") & fileName0.Substring(fileName0.Length - 4, 4)
        If RBStandardR.Checked Then
            AnalysisReportFormat = 0
            Main.btnNotes.Enabled = False
        Else
            AnalysisReportFormat = 1
            ' Notes stay behind the dongle, as CheckDog1 leaves them.
            Main.btnNotes.Enabled = bDog
        End If

        ' Compared with the load snapshot, not with the last Apply. Checking the box sets Zones 1
        ' and HLite 0; unchecking it sets Zones 0 and HLite 1.
        If CheckBoxDis.Checked <> original_checkboxdisC Then
            If CheckBoxDis.Checked Then
                Zones = 1
                Main.RB_Live.Enabled = False
                Main.RB_Frozen.Enabled = False
                HLite = 0
                Main.btnAnalyze.Enabled = False
                Main.btnNotes.Enabled = False
            Else
                Zones = 0
                Main.RB_Live.Enabled = True
                Main.RB_Live.Checked = True
                Main.RB_Frozen.Enabled = True
                Main.btnNotes.Enabled = bDog
                HLite = 1
            End If
        End If

        ' HLite picks the main form's mode. 0 clears both live and frozen and disables Analyze, 1
        ' selects live, and 2 selects frozen and enables Analyze. Other values change nothing.
        Select Case HLite
            Case 0
                Main.RB_Live.Checked = False
                Main.RB_Frozen.Checked = False
                Main.btnAnalyze.Enabled = False
            Case 1
                Main.RB_Live.Checked = True
                Main.RB_Frozen.Checked = False
            Case 2
                Main.RB_Live.Checked = False
                Main.RB_Frozen.Checked = True
                Main.btnAnalyze.Enabled = True
        End Select

        ' Without zoom, the capture control takes pWidth by pHeight. If the zoom group was
        ' showing, Z10C runs before the main group returns. With zoom, the zoom slider goes to 10
        ' and the camera switches to formatNumber.
        If bZoom = False Then
            Main.AxVideoCap1.Width = pWidth
            Main.AxVideoCap1.Height = pHeight
            Main.viWidth = pWidth : Main.viHeight = pHeight
            If Main.GroupBox_DZ.Visible Then
                Main.Z10C()
                Main.GroupBox_DZ.Visible = False
                Main.GroupBox_Main.Visible = True
                Main.PictureBox1.Visible = False
            End If
        Else

            Main.GTrackBar_Zoom.Value = 10
            Main.AxVideoCap1.VideoFormat = formatNumber
            Main.Z10C()
            Main.GroupBox_DZ.Visible = True
        End If

        ' RadioButton6 gives ReportType 0 and a .txt summary file in filePath; otherwise
        ' ReportType is 1 and the file is .xls. The file is only named here; btnNew_Click and
        ' btnFBD_Click create it.
        ReportBase = txtReport.Text
        If RadioButton6.Checked = True Then
            ReportType = 0
            Main.sumFile = filePath & "\" & txtReport.Text & ".txt"
        Else
            ReportType = 1
            Main.sumFile = filePath & "\" & txtReport.Text & ".xls"
        End If

        ' fBar mirrors bBar as 1 or 0.
        If CheckBoxFB.Checked Then
            Main.PBar1.Visible = True
            bBar = True
            fBar = 1
        Else
            Main.PBar1.Visible = False
            bBar = False
            fBar = 0
        End If
        Main.Timer1.Enabled = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Cancel Clicked
        Reset()
        ' Close raises FormClosing, which runs Reset again.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restores the snapshot from Options_Load into the controls and shared variables. The combo
    ''' and wide-view assignments raise their change handlers, which can rewrite format variables
    ''' and other boxes. The boxes restored after them, and formatNumber, formatName and bZoom
    ''' written at the end, overwrite those changes. Only the text of txtFilePath is restored:
    ''' filePath itself, CheckBoxFB, the main form's controls and any files created by btnNew_Click
    ''' or btnFBD_Click stay as they are.
    ''' </summary>
    Private Sub Reset()
        'start with the video settings

        CheckBoxWV.Enabled = original_checkboxwvE
        CheckBoxWV.Checked = original_checkboxwvC
        txtBase.Text = Original_txtbase
        txtSN.Text = Original_txtSN
        txtFilePath.Text = Original_txtfilePath
        txtReport.Text = Original_txtReport

        b200 = original_b200
        b640 = original_b640
        ' Set after b200 and b640. If the index actually changes,
        ' cbVideoFormat_SelectedIndexChanged runs and can reset those flags for the restored
        ' format.
        cbVideoFormat.SelectedIndex = original_videoformat
        GTrackBar_Brightness.Value = original_brightness
        GTrackBar_Contrast.Value = original_contrast

        fileType = original_filetype
        CheckBoxDis.Enabled = original_checkboxdisE
        CheckBoxDis.Checked = original_checkboxdisC
        RBStandardR.Enabled = original_RBStandardE
        RBStandardR.Checked = original_RBStandardC
        RBExtendR.Enabled = original_RBExtendedE
        RBExtendR.Checked = original_RBExtendedC
        ReportType = original_reporttype
        chSum.Enabled = original_chsumE
        chSum.Checked = original_chsumC
        formatNumber = original_formatnumber
        formatName = original_formatname
        bZoom = original_bzoom
    End Sub
    ''' <summary>
    ''' FormClosing then skips Reset because Apply set bSaveChanges.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Apply()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each tick rechecks the dongle, so options can be disabled while the dialog is open.
    ''' </summary>
    Private Sub Timer_Dog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Dog.Tick
        CheckDog3()
    End Sub

    ''' <summary>
    ''' Slider moves go straight to the camera as a live preview. BValue changes only in Apply;
    ''' otherwise FormClosing puts the committed value back.
    ''' </summary>
    Private Sub GTrackBar_Brightness_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GTrackBar_Brightness.ValueChanged
        Main.AxVideoCap1.Brightness.Value = GTrackBar_Brightness.Value
    End Sub

    Private Sub GTrackBar_Contrast_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GTrackBar_Contrast.ValueChanged
        Main.AxVideoCap1.Contrast.Value = GTrackBar_Contrast.Value

    End Sub


    ''' <summary>
    ''' Button images follow the pointer: down, hover and normal. Releasing returns to hover because
    ''' the pointer is still over the button. The same pattern repeats for the other buttons below.
    ''' </summary>
    Private Sub btnCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseDown
        btnCancel.BackgroundImage = My.Resources.Resources.RedButtonL_Down
    End Sub

    Private Sub btnCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter
        btnCancel.BackgroundImage = My.Resources.Resources.RedButtonL_Hover
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        btnCancel.BackgroundImage = My.Resources.Resources.RedButtonL
    End Sub

    Private Sub btnCancel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancel.MouseUp
        btnCancel.BackgroundImage = My.Resources.Resources.RedButtonL_Hover
    End Sub

    Private Sub btnOK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseDown
        btnOK.BackgroundImage = My.Resources.Resources.GreenButton_Down
    End Sub

    Private Sub btnOK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.MouseEnter
        btnOK.BackgroundImage = My.Resources.Resources.GreenButton_Hover
    End Sub

    Private Sub btnOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.MouseLeave
        btnOK.BackgroundImage = My.Resources.Resources.GreenButton
    End Sub

    Private Sub btnOK_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseUp
        btnOK.BackgroundImage = My.Resources.Resources.GreenButton_Hover
    End Sub


    Private Sub btnUserGuide_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUserGuide.MouseDown
        btnUserGuide.BackgroundImage = My.Resources.Resources.YellowButton_Down
    End Sub

    Private Sub btnUserGuide_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGuide.MouseEnter
        btnUserGuide.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    Private Sub btnUserGuide_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGuide.MouseLeave
        btnUserGuide.BackgroundImage = My.Resources.Resources.YellowButton
    End Sub

    Private Sub btnUserGuide_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUserGuide.MouseUp
        btnUserGuide.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    ''' <summary>
    ''' Disabled buttons get their own image; the enabled state returns the normal one.
    ''' </summary>
    Private Sub btnCriteria_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCriteria.EnabledChanged
        If btnCriteria.Enabled = False Then
            btnCriteria.BackgroundImage = My.Resources.Resources.YellowButtonDisable
        Else
            btnCriteria.BackgroundImage = My.Resources.Resources.YellowButton
        End If
    End Sub

    Private Sub btnCriteria_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCriteria.MouseDown
        btnCriteria.BackgroundImage = My.Resources.Resources.YellowButton_Down
    End Sub

    Private Sub btnCriteria_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCriteria.MouseEnter
        btnCriteria.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    Private Sub btnCriteria_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCriteria.MouseLeave
        btnCriteria.BackgroundImage = My.Resources.Resources.YellowButton
    End Sub

    Private Sub btnCriteria_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCriteria.MouseUp
        btnCriteria.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub
    Private Sub btnManualAdjust_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManualAdjust.EnabledChanged
        If btnManualAdjust.Enabled = False Then
            btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButtonDisable
        Else
            btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButton
        End If
    End Sub

    Private Sub btnManualAdjust_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnManualAdjust.MouseDown
        btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButton_Down
    End Sub

    Private Sub btnManualAdjust_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManualAdjust.MouseEnter
        btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    Private Sub btnManualAdjust_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManualAdjust.MouseLeave
        btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButton
    End Sub

    Private Sub btnManualAdjust_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnManualAdjust.MouseUp
        btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    Private Sub btnZoom_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoom.EnabledChanged
        If btnZoom.Enabled = False Then
            btnZoom.BackgroundImage = My.Resources.Resources.YellowButtonDisable
        Else
            btnZoom.BackgroundImage = My.Resources.Resources.YellowButton
        End If
    End Sub
    Private Sub btnZoom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoom.MouseDown
        btnZoom.BackgroundImage = My.Resources.Resources.YellowButton_Down
    End Sub

    Private Sub btnZoom_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoom.MouseEnter
        btnZoom.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    Private Sub btnZoom_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoom.MouseLeave
        btnZoom.BackgroundImage = My.Resources.Resources.YellowButton
    End Sub

    Private Sub btnZoom_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoom.MouseUp
        btnZoom.BackgroundImage = My.Resources.Resources.YellowButton_Hover
    End Sub

    ''' <summary>
    ''' Closes without Apply, so FormClosing rolls back.
    ''' </summary>
    Private Sub btnManualAdjust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManualAdjust.Click
        ' Main.F11 runs first. The close that follows rolls back any unapplied edits.
        Main.F11()
        Me.Close()
    End Sub

    ''' <summary>
    ''' bSaveChanges set here makes FormClosing skip Reset, so the dialog's pending format state
    ''' stays in effect.
    ''' </summary>
    Private Sub btnZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoom.Click
        bSaveChanges = True
        bZoom = True
        ' The camera takes the pending formatNumber, which the combo handler set when the entry
        ' was picked, and the main form switches to its zoom group with the slider at 10.
        Main.AxVideoCap1.VideoFormat = formatNumber
        Main.Z10C()
        Main.GTrackBar_Zoom.Value = 10
        Main.GroupBox_DZ.Visible = True
        Main.GroupBox_Main.Visible = False
        Main.GroupBox_MZA.Visible = False
        Main.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnCriteria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCriteria.Click
        Try
            ' Passing Me makes Options the owner, so FormClosing closes the criteria window too.
            ' Any error from Show is ignored.
            fmCri.Show(Me)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' "0001" is the first serial; Apply stores it in fileName0 as "0000".
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        txtSN.Text = "0001"
    End Sub

    ''' <summary>
    ''' Any key pressed in the base-name box restarts the serial at "0001".
    ''' </summary>
    Private Sub txtBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBase.KeyDown
        btnReset.PerformClick()

    End Sub

    ''' <summary>
    ''' Starts a fresh summary report in filePath. An existing file is copied to a timestamped
    ''' backup and deleted, the template is copied into its place, Main.sumFile points to it and
    ''' Main.sFileLine is set to 8. RadioButton5 gives .xls from Template.xls in My Documents;
    ''' otherwise the report is .txt from Template.txt in the current directory. The type is read
    ''' from the radio button, not from ReportType.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click

        Dim myFile As String
        Dim backupFile As String
        Dim templateFile As String
        Dim backedUp As Boolean = False
        Dim msg As String
        If RadioButton5.Checked Then
            backupFile = filePath & "\" & txtReport.Text & "_" & Format(Now, "yyMMddHHmmss") & ".xls"
            myFile = filePath & "\" & txtReport.Text & ".xls"
            ' Deleting first lets the template copy succeed, since File.Copy without overwrite
            ' throws when the target exists. The backup name adds a twelve-digit timestamp running
            ' from year to second; if a backup of that name already exists, File.Copy throws.
            If System.IO.File.Exists(myFile) Then
                System.IO.File.Copy(myFile, backupFile)
                System.IO.File.Delete(myFile)
                backedUp = True
            End If
            templateFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Template.xls"
            System.IO.File.Copy(templateFile, myFile)
            Main.sumFile = myFile
            If backedUp Then
                msg = My.Resources.Resources.NewFile1 & " " & txtReport.Text & My.Resources.Resources.NewFile21 & " " & My.Resources.Resources.NewFile3 & " " & backupFile & "."
            Else
                msg = My.Resources.Resources.NewFile1 & " " & txtReport.Text & My.Resources.Resources.NewFile21
            End If

            Main.sFileLine = 8

            MsgBox(msg)
        Else
            backupFile = filePath & "\" & txtReport.Text & "_" & Format(Now, "yyMMddHHmmss") & ".txt"
            myFile = filePath & "\" & txtReport.Text & ".txt"
            If System.IO.File.Exists(myFile) Then
                System.IO.File.Copy(myFile, backupFile)
                System.IO.File.Delete(myFile)
                backedUp = True
            End If
            templateFile = Environment.CurrentDirectory & "\Template.txt"
            System.IO.File.Copy(templateFile, myFile)
            Main.sumFile = myFile
            If backedUp Then
                msg = My.Resources.Resources.NewFile1 & " " & txtReport.Text & My.Resources.Resources.NewFile22 & " " & My.Resources.Resources.NewFile3 & " " & backupFile & "."
            Else
                msg = My.Resources.Resources.NewFile1 & " " & txtReport.Text & My.Resources.Resources.NewFile22
            End If

            Main.sFileLine = 8

            MsgBox(msg)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a new folder. On OK, the main file list, filePath and the text box switch
    ''' to it, and an .xls report is started there from the My Documents template, after any
    ''' existing one is backed up with a timestamp. The .xls extension is used whatever report type
    ''' is selected. If the folder dialog is cancelled, nothing changes.
    ''' </summary>
    Private Sub btnFBD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFBD.Click
        Dim myRet As DialogResult
        Dim backupFile As String
        Dim myFile As String
        Dim templateFile As String


        Main.FolderBrowserDialog1.Description = My.Resources.Resources.SelectFolder
        Main.FolderBrowserDialog1.SelectedPath = filePath
        myRet = Main.FolderBrowserDialog1.ShowDialog()

        If myRet = DialogResult.OK Then
            Main.FileListBox1.Path = Main.FolderBrowserDialog1.SelectedPath
            filePath = Main.FolderBrowserDialog1.SelectedPath
            txtFilePath.Text = filePath
            myFile = filePath & "\" & txtReport.Text & ".xls"
            backupFile = filePath & "\" & txtReport.Text & "_" & Format(Now, "yyMMddHHmmss") & ".xls"
            If System.IO.File.Exists(myFile) Then
                System.IO.File.Copy(myFile, backupFile)
                System.IO.File.Delete(myFile)
            End If
            Main.sumFile = myFile
            templateFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Template.xls"
            System.IO.File.Copy(templateFile, myFile)

            Main.sFileLine = 8
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the combo index changes, including assignments in Options_Load and Reset. It
    ''' acts only with bCMOS: it sets formatNumber, SaveRatio, b640 and b200 for the pending format
    ''' and enables the controls that format supports. For index 0 it enables Main.RB_Live and
    ''' RB_Frozen at once.
    ''' </summary>
    Private Sub cbVideoFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVideoFormat.SelectedIndexChanged
        If bCMOS Then
            Select Case cbVideoFormat.SelectedIndex
                Case 0
                    formatNumber = 12 '640X480
                    b640 = True : b200 = False
                    CheckBoxFB.Enabled = True
                    CheckBoxDis.Enabled = True
                    Main.RB_Live.Enabled = True
                    Main.RB_Frozen.Enabled = True
                    CheckBoxWV.Enabled = False
                    CheckBoxWV.Checked = False
                    chSum.Enabled = True
                    btnZoom.Enabled = False
                    btnManualAdjust.Enabled = True
                Case 1
                    formatNumber = 17 '800X600
                    SaveRatio = 5 / 4
                    b640 = False : b200 = False
                    CheckBoxFB.Enabled = False
                    CheckBoxDis.Enabled = False
                    CheckBoxWV.Enabled = False
                    chSum.Enabled = False
                    btnZoom.Enabled = True
                    btnManualAdjust.Enabled = False
                ' Index 2 leaves b200 and CheckBoxDis as they are; CheckBoxWV_CheckedChanged
                ' decides them.
                Case 2
                    formatNumber = 19 'HDTV720
                    SaveRatio = 2
                    b640 = False
                    CheckBoxFB.Enabled = False
                    CheckBoxWV.Enabled = True
                    chSum.Enabled = False
                    btnZoom.Enabled = True
                    btnManualAdjust.Enabled = False

                Case 3
                    formatNumber = 24         '1600X1200
                    SaveRatio = 5 / 2
                    b640 = False : b200 = False
                    CheckBoxFB.Enabled = False
                    CheckBoxDis.Enabled = False
                    CheckBoxWV.Enabled = False
                    chSum.Enabled = False
                    btnZoom.Enabled = True
                    btnManualAdjust.Enabled = False
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Acts only while formatNumber is 19. Checked, the 1280x960 mode becomes b200: no zoom, frame
    ''' rate 30, live and frozen enabled, and display and summary available. Unchecked, it becomes a
    ''' zoom mode, and the frame bar, live, frozen and display boxes are cleared and disabled. These
    ''' changes reach the main form and camera immediately, before Apply.
    ''' </summary>
    Private Sub CheckBoxWV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxWV.CheckedChanged
        If formatNumber = 19 Then
            If CheckBoxWV.Checked Then
                CheckBoxFB.Enabled = True
                Main.AxVideoCap1.FrameRate = 30
                Main.RB_Live.Enabled = True
                Main.RB_Frozen.Enabled = True
                CheckBoxDis.Enabled = True
                chSum.Enabled = True
                btnZoom.Enabled = False

                b200 = True : b640 = False : bZoom = False


            Else
                CheckBoxFB.Checked = False
                CheckBoxFB.Enabled = False
                Main.RB_Live.Checked = False
                Main.RB_Live.Enabled = False
                Main.RB_Frozen.Checked = False
                Main.RB_Frozen.Enabled = False
                CheckBoxDis.Checked = False
                CheckBoxDis.Enabled = False
                chSum.Enabled = False
                btnZoom.Enabled = True

                b200 = False : b640 = False : bZoom = True

            End If
        End If

    End Sub


    ''' <summary>
    ''' Main.F8 runs with the dialog still open.
    ''' </summary>
    Private Sub btnSummaryReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummaryReport.Click
        Main.F8()
    End Sub

    Private Sub btnUserGuide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserGuide.Click
        ' Off Windows, Process.Start does not hand a document to a viewer: the desktop's opener does.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & Path.Combine(AppPath, "ConnectorViewPlusRevD.pdf") & """")
        Else
            ' On Windows the path is started directly, and the program associated with the file
            ' opens it.
            Process.Start(AppPath & "\ConnectorViewPlusRevD.pdf")
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label sets the slider to the stored default for the camera type. ValueChanged
    ''' sends it to the camera, and Apply keeps it.
    ''' </summary>
    Private Sub lblBrightness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBrightness.Click
        If bCMOS Then
            GTrackBar_Brightness.Value = VimBrightness
        Else
            GTrackBar_Brightness.Value = USB28Brightness
        End If
    End Sub

    Private Sub lblContrast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContrast.Click
        If bCMOS Then
            GTrackBar_Contrast.Value = VimContrast
        Else
            GTrackBar_Contrast.Value = USB28Contrast
        End If

    End Sub
End Class
