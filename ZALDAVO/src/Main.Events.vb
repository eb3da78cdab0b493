' Handles the main form's events: it switches the capture control between a live feed and a frozen
' snapshot, moves and resizes an overlay on the frozen image, browses saved images, writes a
' criteria report, and swaps button artwork on mouse and enabled changes. Freezing runs through
' btnLive_Click, which copies a snapshot into PictureBox1, picks a centre and draws the overlay.
' Timer_mouse_Tick then nudges that centre or the overlay size, and the caption of btnRing chooses
' the drawing routine. The view methods stop the capture before changing layout or format and
' start it again afterwards. The handlers share form fields such as iCriteria, the centre values
' and pWidth and pHeight.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True until the first DeviceChange event. See AxVideoCap1_DeviceChange.
    ''' </summary>
    Private NoProbe As Boolean = True
    Private myProcess As New Process
    ''' <summary>
    ''' VB array bounds are inclusive, so each (479, 639) buffer holds 480 rows by 640 columns,
    ''' indexed row first.
    ''' </summary>
    Private imed(479, 639) As Byte
    Private imed0(479, 639) As Byte
    Private imedt(479, 639) As Byte
    Public imed1(479, 639) As Integer
    Public imeds(479, 639) As Integer
    Private imed2(479, 639) As Byte
    Private ImgArray(479, 639) As Byte
    ''' <summary>
    ''' Holds 361 by 201 bytes, because indices 0 through 360 and 0 through 200 are all valid.
    ''' </summary>
    Private ThetaR(360, 200) As Byte
    ''' <summary>
    ''' These hold the last centre set by Timer_mouse_Tick. btnLive_Click puts them back into xc and
    ''' yc when bMPO is True.
    ''' </summary>
    Private xc0, yc0 As Integer, imax As Integer = 0
    Private bSave As Boolean = False
    Private bSaveZoom As Boolean = False
    ''' <summary>
    ''' Holds 5001 rows of 11 integers; the iDia, iWidth and iZSD arrays below also allow indices 0
    ''' through 5000.
    ''' </summary>
    Private iXY(5000, 10) As Integer
    Public iDia(5000) As Single
    Public iWidth(5000) As Single
    Public iZSD(5000, 5) As Integer
    Private ASD(4) As Integer
    Private BSD(4) As Integer
    Private DSD(4) As Integer
    Private sdiR As Single = 0
    Private isdiR As Integer = 0
    Private ipMax As Integer = 0
    Public bPBar As Boolean = False
    Private pMax As Single = 0.0
    ''' <summary>
    ''' pMin starts at 100000, while pMax and pMaxcurrent start at 0.
    ''' </summary>
    Private pMin As Integer = 100000
    Private pMaxcurrent As Single = 0.0
    Private firsttestfocus As Boolean = True
    ''' <summary>
    ''' Set by PictureBox1_MouseDown and cleared by PictureBox1_MouseUp, so it is True only while a
    ''' mouse button is held on PictureBox1.
    ''' </summary>
    Private bMouse As Boolean = False
    Public bMPO As Boolean = False
    Private bCap As Boolean = False
    ''' <summary>
    ''' Has eleven slots, indices 0 through 10.
    ''' </summary>
    Private delfile(10) As String
    Private FileToBeDelNo As Integer = 0

    ''' <summary>
    ''' Writes a fixed sequence of resource text lines, and most of them end with two iCriteria
    ''' values separated by " MM:". The indices are hard-coded per line, so any change to the
    ''' iCriteria layout must be mirrored here.
    ''' </summary>
    Public Sub UpdateReportTxt(ByVal fn5 As String)
        ' Passing False opens the file for overwrite, not append, so each call replaces any
        ' earlier report at fn5.
        Dim F2 As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fn5, False)
        F2.WriteLine(My.Resources.z1Report01)
        F2.WriteLine(My.Resources.z1Report02)
        F2.WriteLine(My.Resources.z1Report03)
        F2.WriteLine(My.Resources.z1Report04)
        F2.WriteLine(My.Resources.z1Report05)
        F2.WriteLine(My.Resources.z1Report06 & iCriteria(12) & " MM:" & iCriteria(34))
        F2.WriteLine(My.Resources.z1Report07 & iCriteria(12) & " MM:" & iCriteria(36))
        F2.WriteLine(My.Resources.z1Report08 & iCriteria(22) & " MM:" & iCriteria(46))
        F2.WriteLine(My.Resources.z1Report09 & iCriteria(22) & " MM:" & iCriteria(48))
        F2.WriteLine(My.Resources.z1Report10 & iCriteria(14) & " MM:" & iCriteria(38))
        F2.WriteLine(My.Resources.z1Report11 & iCriteria(16) & " MM:" & iCriteria(40))
        F2.WriteLine(My.Resources.z1Report12 & iCriteria(24) & " MM:" & iCriteria(50))
        F2.WriteLine(My.Resources.z1Report13 & iCriteria(26) & " MM:" & iCriteria(52))
        F2.WriteLine(My.Resources.z1Report14 & iCriteria(28) & " MM:" & iCriteria(54))
        F2.WriteLine(My.Resources.z1Report15 & iCriteria(20) & " MM:" & iCriteria(44))
        F2.WriteLine(My.Resources.z1Report16)
        F2.WriteLine(My.Resources.z1Report17 & iCriteria(32) & " MM:" & iCriteria(58))
        F2.WriteLine("")
        F2.WriteLine(My.Resources.z1Report18)
        F2.Close()

    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        bMouse = True
    End Sub
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        bMouse = False
    End Sub
    ''' <summary>
    ''' Stops the capture and hides PictureBox1. It then puts both controls at the origin with size
    ''' pWidth by pHeight, copies that geometry into viWidth, viHeight, vLeft and vTop, and restarts
    ''' the capture. ResizeControl is called only after Start, and bZ10 is set last.
    ''' </summary>
    Public Sub Z10C()
        Me.AxVideoCap1.Stop()
        Me.PictureBox1.Visible = False
        Me.AxVideoCap1.Width = pWidth
        Me.AxVideoCap1.Height = pHeight
        Me.AxVideoCap1.Left = 0
        Me.AxVideoCap1.Top = 0
        Me.PictureBox1.Width = pWidth
        Me.PictureBox1.Height = pHeight
        Me.PictureBox1.Left = 0
        Me.PictureBox1.Top = 0
        viWidth = pWidth
        viHeight = pHeight
        vLeft = Me.AxVideoCap1.Left
        vTop = Me.AxVideoCap1.Top
        Me.AxVideoCap1.Start()
        Me.AxVideoCap1.ResizeControl(viWidth, viHeight)
        bZ10 = True
    End Sub
    ''' <summary>
    ''' Fills only the even indices 2 through 58 of iCriteria with string defaults; odd indices are
    ''' left as they were. UpdateReportTxt reads several of these same indices.
    ''' </summary>
    Private Sub loadDefault()
        iCriteria(2) = "0.2"
        iCriteria(4) = "0.2"
        iCriteria(6) = "0.2"
        iCriteria(8) = "1"
        iCriteria(10) = "0.2"
        iCriteria(12) = "0"
        iCriteria(14) = My.Resources.NoLimit
        iCriteria(16) = "0"
        iCriteria(18) = My.Resources.NoLimit
        iCriteria(20) = My.Resources.NoLimit
        iCriteria(22) = "0"
        iCriteria(24) = My.Resources.NoLimit
        iCriteria(26) = "5"
        iCriteria(28) = "0"
        iCriteria(30) = My.Resources.NoLimit
        iCriteria(32) = "0"
        iCriteria(34) = My.Resources.NoLimit
        iCriteria(36) = "0"
        iCriteria(38) = My.Resources.NoLimit
        iCriteria(40) = "0"
        iCriteria(42) = My.Resources.NoLimit
        iCriteria(44) = My.Resources.NoLimit
        iCriteria(46) = "4"
        iCriteria(48) = "0"
        iCriteria(50) = My.Resources.NoLimit
        iCriteria(52) = "5"
        iCriteria(54) = "0"
        iCriteria(56) = My.Resources.NoLimit
        iCriteria(58) = "0"
    End Sub
    ''' <summary>
    ''' Uses the same layout steps as Z10C but leaves PictureBox1 visible. It selects format 19
    ''' while the capture is stopped, assigning VideoFormat before Start, and clears bZoom once the
    ''' capture is running again.
    ''' </summary>
    Public Sub WideViewVF()
        Me.AxVideoCap1.Stop()
        Me.AxVideoCap1.Width = pWidth
        Me.AxVideoCap1.Height = pHeight
        Me.AxVideoCap1.Left = 0
        Me.AxVideoCap1.Top = 0
        Me.PictureBox1.Width = pWidth
        Me.PictureBox1.Height = pHeight
        Me.PictureBox1.Left = 0
        Me.PictureBox1.Top = 0
        viWidth = pWidth
        viHeight = pHeight
        vLeft = Me.AxVideoCap1.Left
        vTop = Me.AxVideoCap1.Top
        deviceName = "Vimicro UVC"
        formatNumber = 19
        formatName = "YUY2 (1280x960)"
        Me.AxVideoCap1.VideoFormat = formatNumber
        Me.AxVideoCap1.Start()
        bZoom = False
    End Sub
    ''' <summary>
    ''' Mirrors WideViewVF except that it uses format 12 and clears bZoom before stopping the
    ''' capture.
    ''' </summary>
    Public Sub NormalViewVF()
        bZoom = False
        Me.AxVideoCap1.Stop()
        Me.AxVideoCap1.Width = pWidth
        Me.AxVideoCap1.Height = pHeight
        Me.AxVideoCap1.Left = 0
        Me.AxVideoCap1.Top = 0
        Me.PictureBox1.Width = pWidth
        Me.PictureBox1.Height = pHeight
        Me.PictureBox1.Left = 0
        Me.PictureBox1.Top = 0
        viWidth = pWidth
        viHeight = pHeight
        vLeft = Me.AxVideoCap1.Left
        vTop = Me.AxVideoCap1.Top
        deviceName = "Vimicro UVC"
        formatNumber = 12
        formatName = "YUY2 (640x480)"
        Me.AxVideoCap1.VideoFormat = formatNumber
        Me.AxVideoCap1.Start()

    End Sub
    ''' <summary>
    ''' A click on the live video runs the same F12 routine that btnAnalyze_Click calls, but this
    ''' path does not first set AnalyzeOnFrozen.
    ''' </summary>
    Private Sub AxVideoCap1_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxVideoCap1.ClickEvent
        F12()
    End Sub

    ''' <summary>
    ''' Treats DeviceChange events as alternating attach and detach. NoProbe starts True, so the
    ''' first event runs the attach branch, the second runs ShowNoProbe, and so on. An extra or
    ''' missing event leaves the two states out of step until the next event.
    ''' </summary>
    Private Sub AxVideoCap1_DeviceChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxVideoCap1.DeviceChange

        If NoProbe = False Then
            ShowNoProbe()
            NoProbe = True
        Else
            NoProbe = False
            b200 = False
            ShowProbe()
            ' The attach branch refreshes the device and reruns both option initialisers. It then
            ' writes "0" to the Snap value under Tele\Paras through SaveSetting and calls Killsnap
            ' before it tries to relaunch the helper.
            Me.AxVideoCap1.RefreshVideoDevice(deviceNumber)
            InitOption1()
            InitOption2()
            SaveSetting("Tele", "Paras", "Snap", "0")
            Killsnap()
            If bCMOS = False Then

                ' Snap.exe is looked up in the current working directory, not the executable's
                ' folder. A failure to start it is ignored silently, and the same Process object
                ' is reused on each attach.
                Try
                    myProcess.StartInfo.FileName = Environment.CurrentDirectory + "\" + "Snap.exe"
                    myProcess.Start()
                Catch ex As Exception

                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Scales control coordinates to a 480 by 640 frame, and the axes are crossed: lx comes from
    ''' e.y and ly from e.x. For example, e.x = 300 and e.y = 225 give lx = CInt(240.53) = 241 and
    ''' ly = CInt(320.53) = 321.
    ''' </summary>
    Private Sub AxVideoCap1_MouseMoveEvent(ByVal sender As Object, ByVal e As AxVIDEOCAPLib._DVideoCapEvents_MouseMoveEvent) Handles AxVideoCap1.MouseMoveEvent
        lx = CInt(e.y * 480 / 449)
        ly = CInt(e.x * 640 / 599)
        ' Any point outside rows 100 to 380 or columns 100 to 540 snaps back to 240, 320, the
        ' centre of the 480 by 640 frame.
        If lx > 380 Or ly > 540 Or lx < 100 Or ly < 100 Then
            lx = 240
            ly = 320
        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        PictureBox3.Visible = False

    End Sub
    ''' <summary>
    ''' Codes 1 to 4 move xc or yc by one pixel and copy the new value into xc0 or yc0. Codes 5 and
    ''' 6 change Zsize by 2. Each of these redraws with DrawCir when btnRing shows the Zone caption,
    ''' and with DrawCirs2 otherwise. Codes 7 to 10 move the video control by 2 pixels and record
    ''' its position in vLeft and vTop. Any other MouseEvent value does nothing.
    ''' </summary>
    Private Sub Timer_mouse_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_mouse.Tick
        Select Case MouseEvent
            Case 1 ' left
                xc = xc - 1
                xc0 = xc
                If btnRing.Text = My.Resources.Zone Then
                    DrawCir()
                Else
                    DrawCirs2()
                End If

            Case 2 ' right
                xc = xc + 1
                xc0 = xc
                If btnRing.Text = My.Resources.Zone Then
                    DrawCir()
                Else
                    DrawCirs2()
                End If

            Case 3 'up
                yc = yc - 1
                yc0 = yc
                If btnRing.Text = My.Resources.Zone Then
                    DrawCir()
                Else
                    DrawCirs2()
                End If
            Case 4 ' Down 
                yc = yc + 1
                yc0 = yc
                If btnRing.Text = My.Resources.Zone Then
                    DrawCir()
                Else
                    DrawCirs2()
                End If
            Case 5  ' increase size
                Zsize = Zsize + 2
                If btnRing.Text = My.Resources.Zone Then
                    DrawCir()
                Else
                    DrawCirs2()
                End If
            Case 6 ' decrease size
                Zsize = Zsize - 2
                If btnRing.Text = My.Resources.Zone Then
                    DrawCir()
                Else
                    DrawCirs2()
                End If
            Case 7
                AxVideoCap1.Top = AxVideoCap1.Top + 2
                vLeft = AxVideoCap1.Left
                vTop = AxVideoCap1.Top
            Case 8
                AxVideoCap1.Left = AxVideoCap1.Left + 2
                vLeft = AxVideoCap1.Left
                vTop = AxVideoCap1.Top
            Case 9
                AxVideoCap1.Left = AxVideoCap1.Left - 2
                vLeft = AxVideoCap1.Left
                vTop = AxVideoCap1.Top
            Case 10
                AxVideoCap1.Top = AxVideoCap1.Top - 2
                vLeft = AxVideoCap1.Left
                vTop = AxVideoCap1.Top
            Case Else
        End Select
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    ''' <summary>
    ''' Analysis runs only after a freeze; until then it clears AnalyzeOnFrozen and shows a message.
    ''' When the image is frozen, it sets the wait text and AnalyzeOnFrozen before calling F12.
    ''' </summary>
    Private Sub btnAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyze.Click
        If Not ImageFroze Then
            AnalyzeOnFrozen = False
            MsgBox("Please Freeze Image before Analyze")
        Else
            ToolStripStatusLabel0.Text = My.Resources.Wait
            fileName_noPath = My.Resources.Wait
            AnalyzeOnFrozen = True
            F12()
        End If
    End Sub

    ''' <summary>
    ''' Each button below uses the same skin pattern: disabled artwork when Enabled is False, Down
    ''' artwork on press, Hover artwork on enter and release, and plain artwork on leave or
    ''' re-enable.
    ''' </summary>
    Private Sub btnAnalyze_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnalyze.EnabledChanged
        If btnAnalyze.Enabled = False Then
            btnAnalyze.BackgroundImage = My.Resources.GreenButtonDisable
        Else
            btnAnalyze.BackgroundImage = My.Resources.GreenButton
        End If
    End Sub

    Private Sub btnAnalyze_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAnalyze.MouseDown
        btnAnalyze.BackgroundImage = My.Resources.GreenButton_Down
    End Sub

    Private Sub btnAnalyze_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnalyze.MouseEnter
        btnAnalyze.BackgroundImage = My.Resources.GreenButton_Hover
    End Sub

    Private Sub btnAnalyze_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnalyze.MouseLeave
        btnAnalyze.BackgroundImage = My.Resources.GreenButton
    End Sub

    Private Sub btnAnalyze_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAnalyze.MouseUp
        btnAnalyze.BackgroundImage = My.Resources.GreenButton_Hover
    End Sub

    ''' <summary>
    ''' Applies the yellow skin pattern to btnOption.
    ''' </summary>
    Private Sub btnOption_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOption.EnabledChanged
        If btnOption.Enabled = False Then
            btnOption.BackgroundImage = My.Resources.YellowButtonDisable
        Else
            btnOption.BackgroundImage = My.Resources.YellowButton
        End If
    End Sub

    Private Sub btnOption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOption.MouseDown
        btnOption.BackgroundImage = My.Resources.YellowButton_Down
    End Sub

    Private Sub btnOption_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOption.MouseEnter
        btnOption.BackgroundImage = My.Resources.YellowButton_Hover
    End Sub

    Private Sub btnOption_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOption.MouseLeave
        btnOption.BackgroundImage = My.Resources.YellowButton
    End Sub

    Private Sub btnOption_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOption.MouseUp
        btnOption.BackgroundImage = My.Resources.YellowButton_Hover
    End Sub
    ''' <summary>
    ''' On Error Resume Next makes every failure here silent, so fname, the image and the status
    ''' text may keep their earlier values. A backslash goes between folder and file name only when
    ''' Path does not already end with one; for example, Path "x" and file "a.jpg" give "x\a.jpg".
    ''' </summary>
    Private Sub ShowSavePics()
        On Error Resume Next
        If FileListBox1.Path.Substring(FileListBox1.Path.Length - 1, 1) <> "\" Then
            fname = FileListBox1.Path & "\" & FileListBox1.FileName
        Else
            fname = FileListBox1.Path & FileListBox1.FileName
        End If
        PictureBox1.Image = Image.FromStream(IO.File.OpenRead(fname))
        fileName_noPath = FileListBox1.FileName
        ToolStripStatusLabel0.Text = My.Resources.LastSaved & " " & fname
    End Sub
    ''' <summary>
    ''' Selects each list entry in turn until its full path equals fileName_Path, or fileName0 when
    ''' fileName_Path is empty, and leaves the match selected for ShowSavePics to read. If nothing
    ''' matches, the last entry is selected. Unlike ShowSavePics, it always inserts a backslash, so
    ''' a Path ending in "\" never matches. It sets bFindSavedFiles, which btnIE_Click checks before
    ''' reloading the image.
    ''' </summary>
    Private Sub FindSavedFile()
        bFindSavedFiles = True
        Dim fname2 As String
        Dim ifn As Integer
        Dim fname11 As String
        If fileName_Path = "" Then fname11 = fileName0 Else fname11 = fileName_Path
        For ifn = 0 To FileListBox1.Items.Count - 1
            FileListBox1.SelectedIndex = ifn
            fname2 = FileListBox1.Path & "\" & FileListBox1.FileName
            If fname2 = fname11 Then Exit Sub
        Next
        FileListBox1.SelectedIndex = FileListBox1.Items.Count - 1
    End Sub
    ''' <summary>
    ''' PictureBox1.Image must not be Nothing, because it is disposed first. The image is copied
    ''' into a new Bitmap so that objBMP can be disposed right away while the copy stays on screen.
    ''' </summary>
    Private Sub LoadPictureBox1FromFile(ByVal sFilename As String)
        Dim objBMP As New Bitmap(IO.File.OpenRead(sFilename))
        PictureBox1.Image.Dispose()
        PictureBox1.Image = New Bitmap(objBMP)
        objBMP.Dispose()
    End Sub
    ''' <summary>
    ''' Enters the image browser. It shows a logo, hides the main groups and places the panel and
    ''' list 85 pixels above the form's bottom. It sets the picture width to height * 4 / 3 + 150,
    ''' so a height of 480 gives a width of 790.
    ''' </summary>
    Private Sub btnIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIE.Click
        ImageExplore = True
        PictureBox1.Image = My.Resources.ObraliaLogo_small
        PictureBox1.Visible = True
        GroupBox_DZ.Visible = False
        GroupBox_MZA.Visible = False
        GroupBox_Main.Visible = False
        Panel_IE.Top = Me.Height - 85
        FileListBox1.Top = Me.Height - FileListBox1.Height - 85
        Panel_IE.Visible = True
        btnDelFile.Enabled = False
        FileListBox1.Visible = False
        PictureBox1.Left = 0
        PictureBox1.Width = PictureBox1.Height / 3 * 4 + 150
        PictureBox3.Left = 0
        PictureBox3.Width = PictureBox1.Height / 3 * 4 + 150

        ' Old files are deleted and the list is refreshed before it is counted, so the count and
        ' the selection reflect the folder after deletion.
        DeleteImageFile()
        FileListBox1.Refresh()
        If FileListBox1.Items.Count <> 0 Then
            ' ShowSavePics loads the selected file, and then LoadPictureBox1FromFile reloads it as
            ' a detached copy because FindSavedFile set the flag. Any exception in these steps
            ' only changes the status text.
            Try
                FindSavedFile()
                ShowSavePics()
                If bFindSavedFiles = True Then
                    LoadPictureBox1FromFile(fname)
                    bFindSavedFiles = False
                End If
            Catch ex As Exception
                ToolStripStatusLabel0.Text = "No images saved in specified location!"
            End Try
        ElseIf FileListBox1.Items.Count = 0 Then
            ToolStripStatusLabel0.Text = "Image Folder is empty"
            MsgBox("Image Folder is empty")
        End If
    End Sub

    ''' <summary>
    ''' Applies the yellow skin pattern to btnIE.
    ''' </summary>
    Private Sub btnIE_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIE.EnabledChanged
        If btnIE.Enabled = False Then
            btnIE.BackgroundImage = My.Resources.YellowButtonDisable
        Else
            btnIE.BackgroundImage = My.Resources.YellowButton
        End If
    End Sub

    Private Sub btnIE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnIE.MouseDown
        btnIE.BackgroundImage = My.Resources.YellowButton_Down
    End Sub

    Private Sub btnIE_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIE.MouseEnter
        btnIE.BackgroundImage = My.Resources.YellowButton_Hover
    End Sub

    Private Sub btnIE_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIE.MouseLeave
        btnIE.BackgroundImage = My.Resources.YellowButton
    End Sub

    Private Sub btnIE_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnIE.MouseUp
        btnIE.BackgroundImage = My.Resources.YellowButton_Hover
    End Sub

    ''' <summary>
    ''' Applies the skin pattern to btnNotes with the wider L artwork.
    ''' </summary>
    Private Sub btnNotes_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotes.EnabledChanged
        If btnNotes.Enabled = False Then
            btnNotes.BackgroundImage = My.Resources.YellowButtonLDisable
        Else
            btnNotes.BackgroundImage = My.Resources.YellowButtonL
        End If
    End Sub

    Private Sub btnNotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNotes.MouseDown
        btnNotes.BackgroundImage = My.Resources.YellowButtonL_Down
    End Sub

    Private Sub btnNotes_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotes.MouseEnter
        btnNotes.BackgroundImage = My.Resources.YellowButtonL_Hover
    End Sub

    Private Sub btnNotes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotes.MouseLeave
        btnNotes.BackgroundImage = My.Resources.YellowButtonL
    End Sub

    Private Sub btnNotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNotes.MouseUp
        btnNotes.BackgroundImage = My.Resources.YellowButtonL_Hover
    End Sub

    ''' <summary>
    ''' Applies the green skin pattern to btnSave.
    ''' </summary>
    Private Sub btnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.EnabledChanged
        If btnSave.Enabled = False Then
            btnSave.BackgroundImage = My.Resources.GreenButtonDisable
        Else
            btnSave.BackgroundImage = My.Resources.GreenButton
        End If
    End Sub

    Private Sub btnSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSave.MouseDown
        btnSave.BackgroundImage = My.Resources.GreenButton_Down
    End Sub

    Private Sub btnSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseEnter
        btnSave.BackgroundImage = My.Resources.GreenButton_Hover
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = My.Resources.GreenButton
    End Sub

    Private Sub btnSave_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSave.MouseUp
        btnSave.BackgroundImage = My.Resources.GreenButton_Hover
    End Sub

    ''' <summary>
    ''' The btnRing caption is the drawing mode that Timer_mouse_Tick also reads. A Ring caption
    ''' pairs with DrawCirs2 and a Zone caption pairs with DrawCir, so the caption and the drawing
    ''' stay in step.
    ''' </summary>
    Private Sub btnRing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRing.Click
        If btnRing.Text = My.Resources.Zone Then
            btnRing.Text = My.Resources.Ring
            DrawCirs2()
        Else
            btnRing.Text = My.Resources.Zone
            DrawCir()
        End If
        PictureBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Applies the blue skin pattern to btnRing.
    ''' </summary>
    Private Sub btnRing_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRing.EnabledChanged
        If btnRing.Enabled = False Then
            btnRing.BackgroundImage = My.Resources.BlueButtonDisable
        Else
            btnRing.BackgroundImage = My.Resources.BlueButton
        End If
    End Sub

    Private Sub btnRing_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRing.MouseDown
        btnRing.BackgroundImage = My.Resources.BlueButton_Down
    End Sub

    Private Sub btnRing_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRing.MouseEnter
        btnRing.BackgroundImage = My.Resources.BlueButton_Hover
    End Sub

    Private Sub btnRing_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRing.MouseLeave
        btnRing.BackgroundImage = My.Resources.BlueButton
    End Sub

    Private Sub btnRing_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRing.MouseUp
        btnRing.BackgroundImage = My.Resources.BlueButton_Hover
    End Sub

    ''' <summary>
    ''' The btnLive caption shows the action a click will take. A Liv caption returns to live video,
    ''' hides the frozen picture and clears the freeze flags. Any other caption freezes the current
    ''' frame.
    ''' </summary>
    Private Sub btnLive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLive.Click
        If btnLive.Text = My.Resources.Liv Then
            btnLive.Text = My.Resources.Frozen
            PictureBox1.Visible = False
            ToolStripStatusLabel0.Text = My.Resources.LiveImage
            ImageFroze = False
            AnalyzeOnFrozen = False
            btnCap.Enabled = False
        Else
            ' FromHbitmap makes managed copies of the bitmap, so the GDI handle in HDL is released
            ' with DeleteObject once every copy has been taken.
            HDL = Me.AxVideoCap1.SnapShot2HBITMAP
            PictureBox1.Image = Bitmap.FromHbitmap(HDL)
            btnCap.Enabled = True
            btnLive.Text = My.Resources.Liv
            ' Freezing always resets the caption to Zone, which matches the closing DrawCir call.
            btnRing.Text = My.Resources.Zone
            PictureBox1.Visible = True
            ToolStripStatusLabel0.Text = ""
            fileName_noPath = My.Resources.ManualZone
            If b200 Then
                Enlarge()
            Else
                oImage = Bitmap.FromHbitmap(HDL)
            End If
            oImage1 = PictureBox1.Image
            DeleteObject(HDL)
            ' With b200 set, the centre comes from FindC1 and xc1 and yc1, ring switching is
            ' disabled, and btnCap is relabelled. Otherwise Edge and CirLocated1 run in that
            ' order. When bMPO is True, either result is replaced by the last centre
            ' Timer_mouse_Tick stored in xc0 and yc0.
            If b200 Then
                FindC1()
                btnRing.Enabled = False
                btnCap.Text = "Zoom"
                xc = xc1
                yc = yc1
            Else
                Edge()
                CirLocated1()
            End If
            If bMPO = True Then
                xc = xc0
                yc = yc0
            End If
            DrawCir()
        End If
    End Sub

    ''' <summary>
    ''' Applies the blue skin pattern to btnLive.
    ''' </summary>
    Private Sub btnLive_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLive.EnabledChanged
        If btnLive.Enabled = False Then
            btnLive.BackgroundImage = My.Resources.BlueButtonDisable
        Else
            btnLive.BackgroundImage = My.Resources.BlueButton
        End If
    End Sub

    Private Sub btnLive_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLive.MouseDown
        btnLive.BackgroundImage = My.Resources.BlueButton_Down
    End Sub

    Private Sub btnLive_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLive.MouseEnter
        btnLive.BackgroundImage = My.Resources.BlueButton_Hover
    End Sub

    Private Sub btnLive_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLive.MouseLeave
        btnLive.BackgroundImage = My.Resources.BlueButton
    End Sub

    Private Sub btnLive_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLive.MouseUp
        btnLive.BackgroundImage = My.Resources.BlueButton_Hover
    End Sub

End Class
