Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the settings (first-start defaults where none are saved), the default criteria and
    ''' those kept by the criteria window, checks the dongle, then finds and starts the probe.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AppPath = Application.StartupPath
        pWidth = 640
        pHeight = 480
        SSOption = 1
        ScratchThreshold = 40
        filePath = GetSetting("LVIC", "PARAS", "filePath", My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        fileBase = GetSetting("LVIC", "PARAS", "fileBase", "Image")
        fileType = CInt(GetSetting("LVIC", "PARAS", "fileType", "0"))
        fileEXE = {".bmp", ".jpg", ".png", ".gif"}(fileType)
        fileName0 = GetSetting("LVIC", "PARAS", "fileName0", filePath & "\" & fileBase & "0000" & fileEXE)
        ReportType = CInt(GetSetting("LVIC", "PARAS", "ReportType", "0"))
        ReportBase = GetSetting("LVIC", "PARAS", "ReportBase", "Summary")
        sumFile = GetSetting("LVIC", "PARAS", "sumFile", filePath & "\" & ReportBase & If(ReportType = 1, ".xls", ".txt"))
        sFileLine = CInt(GetSetting("LVIC", "PARAS", "sFileLine", "8"))

        strCompany = GetSetting("LVIC", "PARAS", "Company", "")
        strLocation = GetSetting("LVIC", "PARAS", "Location", "")
        strJobID = GetSetting("LVIC", "PARAS", "JobID", "")
        strOperator = GetSetting("LVIC", "PARAS", "Operator", "")
        strRackID = GetSetting("LVIC", "PARAS", "RackID", "")
        strCableID = GetSetting("LVIC", "PARAS", "CableID", "")
        strConnectorID = GetSetting("LVIC", "PARAS", "connectorID", "")
        strFiberID = GetSetting("LVIC", "PARAS", "FiberID", "")
        strComments = GetSetting("LVIC", "PARAS", "Comments", "")
        bCompany = CInt(GetSetting("LVIC", "PARAS", "bCompany", "0"))
        bLocation = CInt(GetSetting("LVIC", "PARAS", "bLocation", "0"))
        bJobID = CInt(GetSetting("LVIC", "PARAS", "bJobID", "0"))
        bOperator = CInt(GetSetting("LVIC", "PARAS", "bOperator", "0"))
        bRackID = CInt(GetSetting("LVIC", "PARAS", "bRackID", "0"))
        bCableID = CInt(GetSetting("LVIC", "PARAS", "bCableID", "0"))
        bConnectorID = CInt(GetSetting("LVIC", "PARAS", "bConnectorID", "0"))
        bFiberID = CInt(GetSetting("LVIC", "PARAS", "bFiberID", "0"))
        bComments = CInt(GetSetting("LVIC", "PARAS", "bCommments", "0"))

        FileListBox1.Path = filePath
        loadDefault()
        fmCri.ReadSaved()
        CheckDog1()
        InitOption1()
        InitOption2()
        If NoProbe Then ShowNoProbe()
    End Sub

    ''' <summary>
    ''' Applies the brightness and contrast kept for the probe's type, or that type's defaults.
    ''' </summary>
    Public Sub InitOption2()
        If bCMOS Then
            BValue = CInt(GetSetting("LVIC", "PARAS", "VimBrightness", CStr(VimBrightness)))
            CValue = CInt(GetSetting("LVIC", "PARAS", "VimContrast", CStr(VimContrast)))
        Else
            BValue = CInt(GetSetting("LVIC", "PARAS", "USB28Brightness", CStr(USB28Brightness)))
            CValue = CInt(GetSetting("LVIC", "PARAS", "USB28Contrast", CStr(USB28Contrast)))
        End If
        AxVideoCap1.Brightness.Value = BValue
        AxVideoCap1.Contrast.Value = CValue
    End Sub

    ''' <summary>
    ''' No probe: the no-probe picture, with its message, takes the place of the video and the
    ''' controls.
    ''' </summary>
    Private Sub ShowNoProbe()
        fileName_noPath = My.Resources.NoProbe1
        ' A copy: Mono does not paint the resource's own bitmap on the screen.
        PictureBox3.Image = New Bitmap(My.Resources.TELE0001)
        PictureBox3.Visible = True
        PictureBox3.BringToFront()
        GroupBox_Main.Visible = False
        ToolStripStatusLabel0.Text = My.Resources.NoProbe1
    End Sub

    Private Sub ShowProbe()
        fileName_noPath = ""
        PictureBox3.Visible = False
        GroupBox_Main.Visible = True
        ToolStripStatusLabel0.Text = My.Resources.LiveImage
    End Sub

    ''' <summary>
    ''' F8 to F12 run the routines of their names; Escape leaves the Image Explorer for the live
    ''' video.
    ''' </summary>
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F8 : F8()
            Case Keys.F10 : F10()
            Case Keys.F11 : F11()
            Case Keys.F12 : F12()
            Case Keys.Escape
                If ImageExplore Then
                    ImageExplore = False
                    Panel_IE.Visible = False
                    FileListBox1.Visible = False
                    PictureBox1.Visible = False
                    PictureBox1.Width = pWidth
                    PictureBox3.Width = pWidth
                    GroupBox_Main.Visible = True
                    ToolStripStatusLabel0.Text = My.Resources.LiveImage
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Keeps what Main_Load reads back and nothing else saves.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSetting("LVIC", "PARAS", "isZoomed", If(WindowState = FormWindowState.Maximized, "1", "0"))
        SaveSetting("LVIC", "PARAS", "filePath", filePath)
        SaveSetting("LVIC", "PARAS", "fileBase", fileBase)
        SaveSetting("LVIC", "PARAS", "fileType", CStr(fileType))
        SaveSetting("LVIC", "PARAS", "fileName0", fileName0)
        SaveSetting("LVIC", "PARAS", "ReportType", CStr(ReportType))
        SaveSetting("LVIC", "PARAS", "ReportBase", ReportBase)
        SaveSetting("LVIC", "PARAS", "sumFile", sumFile)
        SaveSetting("LVIC", "PARAS", "sFileLine", CStr(sFileLine))
        AxVideoCap1.Stop()
    End Sub

    ''' <summary>
    ''' Focus bar: while the frame bar is on, measures how sharp the probe's frame is (the sum of
    ''' the grey-level steps between neighbouring pixels) and shows it on PBar1 as a share of
    ''' FocusMaxPoint, between the weakest frame seen (pMin) and that point. pMax keeps the peak
    ''' since the last click on the bar, which takes pMaxcurrent as the new FocusMaxPoint; until the
    ''' first click, FocusMaxPoint rises with the peak.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not bBar Or NoProbe Then Exit Sub
        Dim sharp As Single = 0
        HDL = AxVideoCap1.SnapShot2HBITMAP
        Using frame As Bitmap = Image.FromHbitmap(HDL)
            Dim data As BitmapData = frame.LockBits(New Rectangle(0, 0, frame.Width, frame.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Dim bytes(data.Stride * data.Height - 1) As Byte
            Marshal.Copy(data.Scan0, bytes, 0, bytes.Length)
            frame.UnlockBits(data)
            For y = 0 To frame.Height - 2
                For x = y * data.Stride + 1 To y * data.Stride + 3 * (frame.Width - 2) Step 3
                    sharp += Math.Abs(CInt(bytes(x + 3)) - bytes(x)) + Math.Abs(CInt(bytes(x + data.Stride)) - bytes(x))
                Next
            Next
        End Using
        DeleteObject(HDL)
        If sharp > pMax Then pMax = sharp : pMaxcurrent = pMax
        If sharp < pMin Then pMin = CInt(sharp)
        If firsttestfocus And pMax > FocusMaxPoint Then FocusMaxPoint = CLng(pMax)
        PBar1.Style = ProgressBarStyle.Continuous
        PBar1.Value = CInt(Math.Max(PBar1.Minimum, Math.Min(PBar1.Maximum, 100 * (sharp - pMin) / Math.Max(1, FocusMaxPoint - pMin))))
    End Sub

End Class
