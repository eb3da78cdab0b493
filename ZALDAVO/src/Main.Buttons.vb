' Event handlers for the connector view form's buttons, radio buttons and file list. Arrow buttons
' either nudge the drawn circle centre (xc, yc) or shift the AxVideoCap1 control one pixel, and
' pressing one stores a code in GLB.MouseEvent and enables Timer_mouse until the button is
' released. btnCap_Click runs in two phases when GLB.b200 is set: the first click freezes a frame
' and relabels the button "Zoom", and the second click crops and analyses the frozen image. Zoom
' must run before btnSaveZoom_Click, because the save reads the viWidth, viHeight, GLB.vLeft and
' GLB.vTop values that Zoom sets. Deleted files are queued in delfile and only removed from disk
' by DeleteImageFile.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class Main
#Region "ConnectorView Plus Buttons Function"

    ''' <summary>
    ''' Two-phase capture. On a GLB.b200 unit whose button reads "Zoom", it crops the frozen image
    ''' around the circle centre and analyses it, then returns early. Every other click freezes or
    ''' captures a frame, and on a GLB.b200 unit it also arms the "Zoom" phase for the next click.
    ''' </summary>
    Private Sub btnCap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap.Click
        Dim ErrCode As Integer
        If GLB.b200 And btnCap.Text = "Zoom" Then
            Me.Cursor = Cursors.WaitCursor
            ' Clamps the centre so the source window's top-left corner is at most (640, 480). xc
            ' feeds the vertical offset and yc the horizontal one, matching btnDown/btnUp changing
            ' xc and btnLeft/btnRight changing yc.
            If xc > 360 Then xc = 360
            If yc > 480 Then yc = 480
            ' Copies PictureBox3.Image so drawing does not write into the bitmap still shown by
            ' PictureBox3.
            Dim crop As Bitmap = New Bitmap(PictureBox3.Image)
            Dim gc As Graphics = Graphics.FromImage(crop)
            Dim rectDest = New RectangleF(0, 0, 640, 480)
            ' The window's left is 2*yc-320 and its top is 2*xc-240. For example, yc=320 and
            ' xc=240 give a 640x480 window of sImage starting at (320, 240). At the clamp limits
            ' yc=480 and xc=360 it starts at (640, 480).
            Dim rectSource = New RectangleF(320 - (320 - yc) * 2, 240 - (240 - xc) * 2, 640, 480)
            gc.DrawImage(sImage, rectDest, rectSource, GraphicsUnit.Pixel)
            gc.Dispose()
            ' The cropped image becomes the shared GLB.oImage and oImage1 before Edge, CirLocated1
            ' and DrawCir run on it, in that order.
            PictureBox3.Image = crop
            GLB.oImage = PictureBox3.Image
            oImage1 = GLB.oImage
            ' Relabelling to "Test" means the next click skips the zoom branch and captures again.
            btnCap.Text = "Test"
            btnRing.Enabled = True
            Edge()
            CirLocated1()
            DrawCir()
            btnLive.Text = "Live"
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Without GLB.b200, the current frame comes from the video control. Two separate
        ' FromHbitmap calls give PictureBox1 and GLB.oImage distinct Image objects built from the
        ' same handle.
        If Not GLB.b200 Then
            'save to bitmap
            HDL = AxVideoCap1.SnapShot2HBITMAP()
            PictureBox1.Image = System.Drawing.Image.FromHbitmap(HDL)
            GLB.oImage = System.Drawing.Image.FromHbitmap(HDL)
            GLB.fileName_noPath = My.Resources.Wait
            PictureBox1.Invalidate()
        End If
        btnLive.Text = My.Resources.Frozen
        ' Capture is disabled here. btnCap_EnabledChanged swaps in the disabled artwork.
        btnCap.Enabled = False
        '--- Take Screen Shot
        ErrCode = GLB.ErrCode
        ' SSOption is 1 or 2 via CheckBoxCap_CheckedChanged. A value of 1 freezes, any value above
        ' 1 captures, and 0 or less does neither.
        If GLB.SSOption = 1 Then FrozenIt()
        If GLB.SSOption > 1 Then CaptureIt()
        ' Sets up the second phase: the next click on btnCap takes the "Zoom" branch, and ring
        ' drawing stays disabled until that crop enables it again.
        If GLB.b200 Then
            btnCap.Text = "Zoom"
            btnRing.Text = My.Resources.Ring
            btnRing.Enabled = False
        End If
    End Sub

    Private Sub btnCap_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCap.EnabledChanged
        ' Keeps the button artwork consistent with its enabled state whenever code enables or
        ' disables it.
        If Not btnCap.Enabled Then btnCap.BackgroundImage = My.Resources.GreenButtonSDisable Else btnCap.BackgroundImage = My.Resources.GreenButtonS
    End Sub

    Private Sub btnCap_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCap.MouseDown
        btnCap.BackgroundImage = My.Resources.GreenButtonS_Down
    End Sub

    Private Sub btnCap_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap.MouseEnter
        btnCap.BackgroundImage = My.Resources.GreenButtonS_Hover
    End Sub

    Private Sub btnCap_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap.MouseLeave
        btnCap.BackgroundImage = My.Resources.GreenButtonS
    End Sub

    ''' <summary>
    ''' Restores the hover image rather than the normal one, since the pointer is still over the
    ''' button when it is released.
    ''' </summary>
    Private Sub btnCap_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCap.MouseUp
        btnCap.BackgroundImage = My.Resources.GreenButtonS_Hover
    End Sub

    ''' <summary>
    ''' Leaves calibration through CaliExit. If MPO mode was on, it clears it and re-checks the MM
    ''' or SM radio button that matches GLB.MMode, which RB_MPO_CheckedChanged never changes.
    ''' </summary>
    Private Sub btnExit2Live_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit2Live.Click
        CaliExit()
        If bMPO Then
            iMPO = 0
            bMPO = False
            ' If RB_MPO was checked, unchecking it raises RB_MPO_CheckedChanged, which also calls
            ' Form6.SetZoneDColors(False).
            RB_MPO.Checked = False
            If GLB.MMode = MeasMode.MM Then RB_MM.Checked = True Else RB_SM.Checked = True
        End If
        GroupBox_MZA.Visible = False
    End Sub

    Private Sub btnExit2Live_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExit2Live.MouseDown
        btnExit2Live.BackgroundImage = My.Resources.RedButton_Down
    End Sub

    Private Sub btnExit2Live_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit2Live.MouseEnter
        btnExit2Live.BackgroundImage = My.Resources.RedButton_Hover
    End Sub

    Private Sub btnExit2Live_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit2Live.MouseLeave
        btnExit2Live.BackgroundImage = My.Resources.RedButton
    End Sub

    Private Sub btnExit2Live_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExit2Live.MouseUp
        btnExit2Live.BackgroundImage = My.Resources.RedButton_Hover
    End Sub

    ''' <summary>
    ''' xc is the row coordinate, so adding 1 moves the centre down one pixel. xc0 keeps a copy of
    ''' it. The ring button's text picks which drawing routine redraws: DrawCir when it shows the
    ''' Zone resource, DrawCirs2 otherwise.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        xc = xc + 1
        xc0 = xc
        If btnRing.Text = My.Resources.Zone Then DrawCir() Else DrawCirs2()
    End Sub

    ''' <summary>
    ''' Codes stored in GLB.MouseEvent: 1 up, 2 down, 3 left, 4 right for the centre buttons, and 7
    ''' down, 8 right, 9 left, 10 up for the zoom buttons. Timer_mouse stays enabled until the
    ''' matching MouseUp.
    ''' </summary>
    Private Sub btnDown_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDown.MouseDown
        btnDown.BackgroundImage = My.Resources.DownButton_Down
        GLB.MouseEvent = 2
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnDown_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.MouseEnter
        btnDown.BackgroundImage = My.Resources.DownButton_Hover
    End Sub

    Private Sub btnDown_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.MouseLeave
        btnDown.BackgroundImage = My.Resources.DownButton
    End Sub

    Private Sub btnDown_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDown.MouseUp
        btnDown.BackgroundImage = My.Resources.DownButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' yc is the column coordinate, so subtracting 1 moves the centre one pixel left. yc0 keeps a
    ''' copy.
    ''' </summary>
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        yc = yc - 1
        yc0 = yc
        If btnRing.Text = My.Resources.Zone Then DrawCir() Else DrawCirs2()
    End Sub

    Private Sub btnLeft_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLeft.MouseDown
        btnLeft.BackgroundImage = My.Resources.LeftButton_Down
        GLB.MouseEvent = 3
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnLeft_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.MouseEnter
        btnLeft.BackgroundImage = My.Resources.LeftButton_Hover
    End Sub

    Private Sub btnLeft_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.MouseLeave
        btnLeft.BackgroundImage = My.Resources.LeftButton
    End Sub

    Private Sub btnLeft_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLeft.MouseUp
        btnLeft.BackgroundImage = My.Resources.LeftButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Adds 1 to the column, moving the centre one pixel right.
    ''' </summary>
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        yc = yc + 1
        yc0 = yc
        If btnRing.Text = My.Resources.Zone Then DrawCir() Else DrawCirs2()
    End Sub

    Private Sub btnRight_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRight.MouseDown
        btnRight.BackgroundImage = My.Resources.RightButton_Down
        GLB.MouseEvent = 4
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnRight_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.MouseEnter
        btnRight.BackgroundImage = My.Resources.RightButton_Hover
    End Sub

    Private Sub btnRight_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.MouseLeave
        btnRight.BackgroundImage = My.Resources.RightButton
    End Sub

    Private Sub btnRight_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRight.MouseUp
        btnRight.BackgroundImage = My.Resources.RightButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Subtracts 1 from the row, moving the centre one pixel up.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        xc = xc - 1
        xc0 = xc
        If btnRing.Text = My.Resources.Zone Then DrawCir() Else DrawCirs2()
    End Sub

    Private Sub btnUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUp.MouseDown
        btnUp.BackgroundImage = My.Resources.UpButton_Down
        GLB.MouseEvent = 1
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnUp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.MouseEnter
        btnUp.BackgroundImage = My.Resources.UpButton_Hover
    End Sub

    Private Sub btnUp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.MouseLeave
        btnUp.BackgroundImage = My.Resources.UpButton
    End Sub

    Private Sub btnUp_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUp.MouseUp
        btnUp.BackgroundImage = My.Resources.UpButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Any exception from showing the Options form is swallowed, so the click then does nothing.
    ''' </summary>
    Private Sub btnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOption.Click
        Try
            Options.Show()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Zoom Mode Function"
    ''' <summary>
    ''' Moves the zoomed video control up one pixel and records its position in GLB.vLeft and
    ''' GLB.vTop, which btnSaveZoom_Click uses to place its crop.
    ''' </summary>
    Private Sub btnZoomUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomUp.Click
        AxVideoCap1.Top = AxVideoCap1.Top - 1
        GLB.vLeft = AxVideoCap1.Left
        GLB.vTop = AxVideoCap1.Top
    End Sub

    Private Sub btnZoomUp_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomUp.EnabledChanged
        If Not btnZoomUp.Enabled Then btnZoomUp.BackgroundImage = My.Resources.UpButtonDisable Else btnZoomUp.BackgroundImage = My.Resources.UpButton
    End Sub

    Private Sub btnZoomUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomUp.MouseDown
        btnZoomUp.BackgroundImage = My.Resources.UpButton_Down
        GLB.MouseEvent = 10
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnZoomUp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomUp.MouseEnter
        btnZoomUp.BackgroundImage = My.Resources.UpButton_Hover
    End Sub

    Private Sub btnZoomUp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomUp.MouseLeave
        btnZoomUp.BackgroundImage = My.Resources.UpButton
    End Sub

    Private Sub btnZoomUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomUp.MouseUp
        btnZoomUp.BackgroundImage = My.Resources.UpButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Same as btnZoomUp_Click, but moves the control one pixel left.
    ''' </summary>
    Private Sub btnZoomLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomLeft.Click
        AxVideoCap1.Left = AxVideoCap1.Left - 1
        GLB.vLeft = AxVideoCap1.Left
        GLB.vTop = AxVideoCap1.Top
    End Sub

    Private Sub btnZoomLeft_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomLeft.EnabledChanged
        If Not btnZoomLeft.Enabled Then btnZoomLeft.BackgroundImage = My.Resources.LeftButtonDisable Else btnZoomLeft.BackgroundImage = My.Resources.LeftButton
    End Sub

    Private Sub btnZoomLeft_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomLeft.MouseDown
        btnZoomLeft.BackgroundImage = My.Resources.LeftButton_Down
        GLB.MouseEvent = 9
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnZoomLeft_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomLeft.MouseEnter
        btnZoomLeft.BackgroundImage = My.Resources.LeftButton_Hover
    End Sub

    Private Sub btnZoomLeft_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomLeft.MouseLeave
        btnZoomLeft.BackgroundImage = My.Resources.LeftButton
    End Sub

    Private Sub btnZoomLeft_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomLeft.MouseUp
        btnZoomLeft.BackgroundImage = My.Resources.LeftButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Moves the control one pixel right and records its position.
    ''' </summary>
    Private Sub btnZoomRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomRight.Click
        AxVideoCap1.Left = AxVideoCap1.Left + 1
        GLB.vLeft = AxVideoCap1.Left
        GLB.vTop = AxVideoCap1.Top
    End Sub

    Private Sub btnZoomRight_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomRight.EnabledChanged
        If Not btnZoomRight.Enabled Then btnZoomRight.BackgroundImage = My.Resources.RightButtonDisable Else btnZoomRight.BackgroundImage = My.Resources.RightButton
    End Sub

    Private Sub btnZoomRight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomRight.MouseDown
        btnZoomRight.BackgroundImage = My.Resources.RightButton_Down
        GLB.MouseEvent = 8
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnZoomRight_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomRight.MouseEnter
        btnZoomRight.BackgroundImage = My.Resources.RightButton_Hover
    End Sub

    Private Sub btnZoomRight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomRight.MouseLeave
        btnZoomRight.BackgroundImage = My.Resources.RightButton
    End Sub

    Private Sub btnZoomRight_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomRight.MouseUp
        btnZoomRight.BackgroundImage = My.Resources.RightButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Moves the control one pixel down and records its position.
    ''' </summary>
    Private Sub btnZoomDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomDown.Click
        AxVideoCap1.Top = AxVideoCap1.Top + 1
        GLB.vLeft = AxVideoCap1.Left
        GLB.vTop = AxVideoCap1.Top
    End Sub

    Private Sub btnZoomDown_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomDown.EnabledChanged
        If Not btnZoomDown.Enabled Then btnZoomDown.BackgroundImage = My.Resources.DownButtonDisable Else btnZoomDown.BackgroundImage = My.Resources.DownButton
    End Sub

    Private Sub btnZoomDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomDown.MouseDown
        btnZoomDown.BackgroundImage = My.Resources.DownButton_Down
        GLB.MouseEvent = 7
        Timer_mouse.Enabled = True
    End Sub

    Private Sub btnZoomDown_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomDown.MouseEnter
        btnZoomDown.BackgroundImage = My.Resources.DownButton_Hover
    End Sub

    Private Sub btnZoomDown_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomDown.MouseLeave
        btnZoomDown.BackgroundImage = My.Resources.DownButton
    End Sub

    Private Sub btnZoomDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZoomDown.MouseUp
        btnZoomDown.BackgroundImage = My.Resources.DownButton_Hover
        Timer_mouse.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggles the file list, and btnDelFile is enabled only while the list is visible.
    ''' </summary>
    Private Sub btnFilelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilelist.Click
        If Not FileListBox1.Visible Then FileListBox1.Visible = True : btnDelFile.Enabled = True Else FileListBox1.Visible = False : btnDelFile.Enabled = False
    End Sub

    ''' <summary>
    ''' The folder browser opens at GLB.filePath. Nothing changes unless the user confirms with OK.
    ''' </summary>
    Private Sub btnIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIF.Click
        FolderBrowserDialog1.Description = My.Resources.SelectFolder
        FolderBrowserDialog1.SelectedPath = GLB.filePath
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            FileListBox1.Path = FolderBrowserDialog1.SelectedPath
            ' An empty folder only sets a status message. Otherwise the last item is selected and
            ' ShowSavePics displays it.
            If FileListBox1.Items.Count = 0 Then ToolStripStatusLabel0.Text = "No images saved in specified location!" Else FileListBox1.SelectedIndex = FileListBox1.Items.Count - 1 : ShowSavePics()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' F10 saves a frozen or analysed picture once, and each live frame.
        F10()
    End Sub

    ''' <summary>
    ''' Acts only when GLB.bDog is set. It then switches to highlight mode 2, clears the zones and
    ''' enables analysis.
    ''' </summary>
    Private Sub RB_Frozen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Frozen.CheckedChanged
        If RB_Frozen.Checked And GLB.bDog Then GLB.HLite = 2 : GLB.Zones = 0 : btnAnalyze.Enabled = True
    End Sub

    ''' <summary>
    ''' Unlike RB_Frozen, this does not depend on GLB.bDog. Live mode always disables analysis.
    ''' </summary>
    Private Sub RB_Live_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Live.CheckedChanged
        If RB_Live.Checked Then GLB.HLite = 1 : GLB.Zones = 0 : btnAnalyze.Enabled = False
    End Sub


    ''' <summary>
    ''' Choosing MM records the measurement mode and clears the MPO state.
    ''' </summary>
    Private Sub RB_MM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_MM.CheckedChanged
        If RB_MM.Checked Then GLB.MMode = MeasMode.MM : bMPO = False : iMPO = 0
    End Sub

    ''' <summary>
    ''' MPO sets iMPO to 1, runs F11 and flags calibration, but leaves GLB.MMode unchanged.
    ''' Unchecking it leaves calibration only if GLB.bCali is set. In both cases
    ''' Form6.SetZoneDColors gets the new bMPO.
    ''' </summary>
    Private Sub RB_MPO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_MPO.CheckedChanged
        If RB_MPO.Checked Then
            bMPO = True : iMPO = 1 : F11() : GLB.bCali = True
        Else
            bMPO = False : iMPO = 0
            If GLB.bCali Then CaliExit() : GroupBox_MZA.Visible = False
        End If
        Form6.SetZoneDColors(bMPO)
    End Sub


    ''' <summary>
    ''' Choosing SM records the measurement mode and clears the MPO state, the same as RB_MM.
    ''' </summary>
    Private Sub RB_SM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SM.CheckedChanged
        If RB_SM.Checked Then GLB.MMode = MeasMode.SM : bMPO = False : iMPO = 0
    End Sub

    ''' <summary>
    ''' Unchecked gives mode 1, which freezes in btnCap_Click. Checked gives mode 2, which captures.
    ''' </summary>
    Private Sub CheckBoxCap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCap.CheckedChanged
        If CheckBoxCap.Checked Then GLB.SSOption = 2 Else GLB.SSOption = 1
    End Sub

    ''' <summary>
    ''' Clicking the progress bar stores the current maximum as the focus reference, then resets
    ''' pMax and firsttestfocus.
    ''' </summary>
    Private Sub PBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBar1.Click
        GLB.FocusMaxPoint = pMaxcurrent
        pMax = 0
        firsttestfocus = False
    End Sub

    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        Try
            frmNotes.Show(Me)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Queues the selected file for deletion instead of deleting it at once. Timer1 is paused while
    ''' the confirmation box is open and re-enabled on every path out.
    ''' </summary>
    Private Sub btnDelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelFile.Click
        Dim intSelectedIndex As Integer

        Dim strMessage As String
        Dim msgRes As MsgBoxResult
        Timer1.Enabled = False
        intSelectedIndex = FileListBox1.SelectedIndex

        ' Only runs when the list holds more than one item, so the last remaining file can never
        ' be removed this way.
        If FileListBox1.Items.Count > 1 Then
            strMessage = "Are you sure you want to delete " & FileListBox1.FileName & "?"
            msgRes = MsgBox(strMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, My.Resources.CVPlus)
            If msgRes = MsgBoxResult.Yes Then
                ' sets the file to be deleted
                If FileToBeDelNo < 10 Then
                    delfile(FileToBeDelNo) = fname
                Else
                    MsgBox("You have exceeded the Quota")
                    DeleteImageFile()
                    delfile(FileToBeDelNo) = fname

                End If
                FileListBox1.Items.RemoveAt(intSelectedIndex)
                ' Highlight an item if they exist.
                If intSelectedIndex > FileListBox1.Items.Count - 1 Then intSelectedIndex = intSelectedIndex - 1
                FileListBox1.SelectedIndex = intSelectedIndex
                PictureBox1.Refresh()
                FileToBeDelNo = FileToBeDelNo + 1
            End If
        End If
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Deletes every queued path that still exists on disk, then resets the queue count to 0. An
    ''' exception stops the loop and is swallowed.
    ''' </summary>
    Private Sub DeleteImageFile()


        Dim i As Integer
        ' Deletes the file


        If FileToBeDelNo > 0 Then
            Try
                ' A For loop reads its upper bound once on entry, so decrementing FileToBeDelNo
                ' inside the loop does not shorten it. Index FileToBeDelNo itself is also checked.
                For i = 0 To FileToBeDelNo

                    If File.Exists(delfile(i)) Then
                        File.Delete(delfile(i))
                        FileToBeDelNo = FileToBeDelNo - 1
                    End If
                Next
                FileToBeDelNo = 0
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same as btnOption_Click: any exception from Options.Show is swallowed.
    ''' </summary>
    Private Sub btnOptionZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOptionZoom.Click
        Try
            Options.Show()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOptionZoom_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOptionZoom.EnabledChanged
        If Not btnOptionZoom.Enabled Then btnOptionZoom.BackgroundImage = My.Resources.YellowButtonLDisable Else btnOptionZoom.BackgroundImage = My.Resources.YellowButtonL
    End Sub

    Private Sub btnOptionZoom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOptionZoom.MouseDown
        btnOptionZoom.BackgroundImage = My.Resources.YellowButtonL_Down
    End Sub

    Private Sub btnOptionZoom_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOptionZoom.MouseEnter
        btnOptionZoom.BackgroundImage = My.Resources.YellowButtonL_Hover
    End Sub

    Private Sub btnOptionZoom_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOptionZoom.MouseLeave
        btnOptionZoom.BackgroundImage = My.Resources.YellowButtonL
    End Sub

    Private Sub btnOptionZoom_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOptionZoom.MouseUp
        btnOptionZoom.BackgroundImage = My.Resources.YellowButtonL_Hover
    End Sub

    Private Sub btnFilelist_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFilelist.MouseDown
        btnFilelist.BackgroundImage = My.Resources.Small_blue_button2_Down
    End Sub

    Private Sub btnFilelist_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilelist.MouseEnter
        btnFilelist.BackgroundImage = My.Resources.Small_blue_button2_Hover
    End Sub

    Private Sub btnFilelist_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilelist.MouseLeave
        btnFilelist.BackgroundImage = My.Resources.Small_blue_button2
    End Sub

    Private Sub btnFilelist_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFilelist.MouseUp
        btnFilelist.BackgroundImage = My.Resources.Small_blue_button2_Hover
    End Sub

    Private Sub btnIF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnIF.MouseDown
        btnIF.BackgroundImage = My.Resources.Small_yellow_button2_Down
    End Sub

    Private Sub btnIF_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIF.MouseEnter
        btnIF.BackgroundImage = My.Resources.Small_yellow_button2_Hover
    End Sub

    Private Sub btnIF_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIF.MouseLeave
        btnIF.BackgroundImage = My.Resources.Small_yellow_button2
    End Sub

    Private Sub btnIF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnIF.MouseUp
        btnIF.BackgroundImage = My.Resources.Small_yellow_button2_Hover
    End Sub

    Private Sub btnDelFile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDelFile.MouseDown
        btnDelFile.BackgroundImage = My.Resources.small_red_button_Down
    End Sub

    Private Sub btnDelFile_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelFile.MouseEnter
        btnDelFile.BackgroundImage = My.Resources.small_red_button_Hover
    End Sub

    Private Sub btnDelFile_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelFile.MouseLeave
        btnDelFile.BackgroundImage = My.Resources.small_red_button
    End Sub

    Private Sub btnDelFile_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDelFile.MouseUp
        btnDelFile.BackgroundImage = My.Resources.small_red_button_Hover
    End Sub
    ''' <summary>
    ''' Prepares zoom mode. It hides the still picture, resizes the video control to the frame size
    ''' times ZoomFactor, and moves the control to (0, 0). For example, pWidth 640 with ZoomFactor 2
    ''' gives viWidth 1280.
    ''' </summary>
    Private Sub Zoom()
        PictureBox1.Visible = False
        ' A new zoom gives a new zoomed frame to save.
        bSaveZoom = False
        AxVideoCap1.Width = GLB.pWidth * ZoomFactor
        AxVideoCap1.Height = GLB.pHeight * ZoomFactor
        viWidth = CInt(GLB.pWidth * ZoomFactor)
        viHeight = CInt(GLB.pHeight * ZoomFactor)
        AxVideoCap1.Left = 0
        AxVideoCap1.Top = 0
        ' viWidth and viHeight are the rounded sizes, and btnSaveZoom_Click uses them as its
        ' destination size, so they must be set before any save.
        AxVideoCap1.ResizeControl(viWidth, viHeight)
        ' btnSaveZoom_Click reads GLB.vLeft and GLB.vTop to place its crop, so every move of
        ' AxVideoCap1 updates them.
        GLB.vLeft = AxVideoCap1.Left
        GLB.vTop = AxVideoCap1.Top


    End Sub
    ''' <summary>
    ''' Centres the enlarged control by shifting it left by half the extra width, plus fixed offsets
    ''' of 3 and 27. With pWidth 640 and ZoomFactor 2: Left = 3 - (1280-640)/2 = -317. With pHeight
    ''' 480: Top = 27 - 240 = -213. At ZoomFactor 1 or less nothing moves.
    ''' </summary>
    Private Sub btnCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCenter.Click
        If ZoomFactor > 1 Then
            AxVideoCap1.Left = 3 - ((GLB.pWidth * ZoomFactor - GLB.pWidth) / 2)
            AxVideoCap1.Top = 27 - ((GLB.pHeight * ZoomFactor - GLB.pHeight) / 2)
            GLB.vLeft = AxVideoCap1.Left
            GLB.vTop = AxVideoCap1.Top
        End If
    End Sub

    ''' <summary>
    ''' Saves the zoomed view once per Zoom call. Zoom resets bSaveZoom, and this handler does
    ''' nothing while bSaveZoom is True.
    ''' </summary>
    Private Sub btnSaveZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveZoom.Click

        If Not bSaveZoom Then

            HDL = AxVideoCap1.SnapShot2HBITMAP()
            ZoomImage = System.Drawing.Image.FromHbitmap(HDL)
            ' At ZoomFactor 1 or less the raw snapshot is saved unchanged.
            If ZoomFactor > 1 Then
                Dim bmp As New Bitmap(640, 480)
                Dim g As Graphics = Graphics.FromImage(bmp)
                g.DrawImage(ZoomImage, 0, 0, 640, 480)
                g.Dispose()
                PictureBox1.Image = bmp
                ' crop starts as the whole scaled snapshot, and the zoomed part is drawn over it.
                Dim crop As Bitmap = New Bitmap(PictureBox1.Image)
                Dim g1 As Graphics = Graphics.FromImage(crop)
                ' When zoomed the destination is viWidth x viHeight, larger than crop, so only the
                ' part that fits the 640x480 bitmap is kept.
                Dim rectDest = New RectangleF(0, 0, viWidth, viHeight)
                ' The control sits at a negative offset when panned, so Math.Abs turns it into a
                ' positive source offset, scaled by GLB.SaveRatio and divided by ZoomFactor. For
                ' example, vLeft -317, SaveRatio 1 and ZoomFactor 2 give a source x of 158.5 and a
                ' source width of 640 when viWidth is 1280.
                Dim rectSource = New RectangleF(Math.Abs(GLB.vLeft) * GLB.SaveRatio / ZoomFactor, Math.Abs(GLB.vTop) * GLB.SaveRatio / ZoomFactor, viWidth * GLB.SaveRatio / ZoomFactor, viHeight * GLB.SaveRatio / ZoomFactor)
                g1.DrawImage(ZoomImage, rectDest, rectSource, GraphicsUnit.Pixel)
                g1.Dispose()
                PictureBox1.Image = crop
            Else
                PictureBox1.Image = ZoomImage
            End If
            ' The composed image goes to SaveBmp before CaptureIt1 runs.
            SaveBmp = PictureBox1.Image
            CaptureIt1()
        End If
    End Sub
#End Region

End Class
