Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel0 As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents FileListBox1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Timer1 As Timer

    '******SaveFileDialog-Control
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Timer_mouse As Timer

    Friend WithEvents AxU As AxUMHCONTROLLib.AxUMHControl
    Friend WithEvents AxVideoCap1 As AxVIDEOCAPLib.AxVideoCap
    Friend WithEvents GroupBox_Main As System.Windows.Forms.GroupBox
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents CheckBoxCap As System.Windows.Forms.CheckBox
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents btnIE As System.Windows.Forms.Button
    Friend WithEvents btnOption As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RB_Frozen As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Live As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RB_MPO As System.Windows.Forms.RadioButton
    Friend WithEvents RB_MM As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SM As System.Windows.Forms.RadioButton
    Friend WithEvents btnAnalyze As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_MZA As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents GTrackBar_MZA As gTrackBar.gTrackBar
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnExit2Live As System.Windows.Forms.Button
    Friend WithEvents btnCap As System.Windows.Forms.Button
    Friend WithEvents btnLive As System.Windows.Forms.Button
    Friend WithEvents btnRing As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_DZ As System.Windows.Forms.GroupBox
    Friend WithEvents GTrackBar_Zoom As gTrackBar.gTrackBar
    Friend WithEvents btnCenter As System.Windows.Forms.Button
    Friend WithEvents lblZoomValue As System.Windows.Forms.Label
    Friend WithEvents btnOptionZoom As System.Windows.Forms.Button
    Friend WithEvents btnSaveZoom As System.Windows.Forms.Button
    Friend WithEvents btnZoomUp As System.Windows.Forms.Button
    Friend WithEvents btnZoomLeft As System.Windows.Forms.Button
    Friend WithEvents btnZoomRight As System.Windows.Forms.Button
    Friend WithEvents btnZoomDown As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel_IE As System.Windows.Forms.Panel
    Friend WithEvents btnIF As System.Windows.Forms.Button
    Friend WithEvents btnDelFile As System.Windows.Forms.Button
    Friend WithEvents btnFilelist As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ColorLinearGradient1 As gTrackBar.ColorLinearGradient
        Dim ColorLinearGradient2 As gTrackBar.ColorLinearGradient
        Dim ColorLinearGradient3 As gTrackBar.ColorLinearGradient
        Dim ColorLinearGradient4 As gTrackBar.ColorLinearGradient
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        ColorLinearGradient1 = New gTrackBar.ColorLinearGradient()
        ColorLinearGradient2 = New gTrackBar.ColorLinearGradient()
        ColorLinearGradient3 = New gTrackBar.ColorLinearGradient()
        ColorLinearGradient4 = New gTrackBar.ColorLinearGradient()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel0 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FileListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Timer_mouse = New System.Windows.Forms.Timer(Me.components)
        Me.AxU = New AxUMHCONTROLLib.AxUMHControl()
        Me.AxVideoCap1 = New AxVIDEOCAPLib.AxVideoCap()
        Me.GroupBox_Main = New System.Windows.Forms.GroupBox()
        Me.PBar1 = New System.Windows.Forms.ProgressBar()
        Me.CheckBoxCap = New System.Windows.Forms.CheckBox()
        Me.btnNotes = New System.Windows.Forms.Button()
        Me.btnIE = New System.Windows.Forms.Button()
        Me.btnOption = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RB_Frozen = New System.Windows.Forms.RadioButton()
        Me.RB_Live = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RB_MPO = New System.Windows.Forms.RadioButton()
        Me.RB_MM = New System.Windows.Forms.RadioButton()
        Me.RB_SM = New System.Windows.Forms.RadioButton()
        Me.btnAnalyze = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.GroupBox_MZA = New System.Windows.Forms.GroupBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.GTrackBar_MZA = New gTrackBar.gTrackBar()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnExit2Live = New System.Windows.Forms.Button()
        Me.btnCap = New System.Windows.Forms.Button()
        Me.btnLive = New System.Windows.Forms.Button()
        Me.btnRing = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox_DZ = New System.Windows.Forms.GroupBox()
        Me.GTrackBar_Zoom = New gTrackBar.gTrackBar()
        Me.btnCenter = New System.Windows.Forms.Button()
        Me.lblZoomValue = New System.Windows.Forms.Label()
        Me.btnOptionZoom = New System.Windows.Forms.Button()
        Me.btnSaveZoom = New System.Windows.Forms.Button()
        Me.btnZoomUp = New System.Windows.Forms.Button()
        Me.btnZoomLeft = New System.Windows.Forms.Button()
        Me.btnZoomRight = New System.Windows.Forms.Button()
        Me.btnZoomDown = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel_IE = New System.Windows.Forms.Panel()
        Me.btnIF = New System.Windows.Forms.Button()
        Me.btnDelFile = New System.Windows.Forms.Button()
        Me.btnFilelist = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxVideoCap1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Main.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_MZA.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_DZ.SuspendLayout()
        Me.Panel_IE.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel0})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        '
        'ToolStripStatusLabel0
        '
        resources.ApplyResources(Me.ToolStripStatusLabel0, "ToolStripStatusLabel0")
        Me.ToolStripStatusLabel0.Name = "ToolStripStatusLabel0"
        '
        'FileListBox1
        '
        Me.FileListBox1.FormattingEnabled = True
        resources.ApplyResources(Me.FileListBox1, "FileListBox1")
        Me.FileListBox1.Name = "FileListBox1"
        Me.FileListBox1.Pattern = "*.bmp;*.jpg;*.png;*.gif"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.ZALDAVO.My.Resources.Resources.TELE0001
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'Timer_mouse
        '
        Me.Timer_mouse.Interval = 200
        '
        'AxU
        '
        resources.ApplyResources(Me.AxU, "AxU")
        Me.AxU.Name = "AxU"
        Me.AxU.OcxState = CType(resources.GetObject("AxU.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'AxVideoCap1
        '
        resources.ApplyResources(Me.AxVideoCap1, "AxVideoCap1")
        Me.AxVideoCap1.Name = "AxVideoCap1"
        Me.AxVideoCap1.OcxState = CType(resources.GetObject("AxVideoCap1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'GroupBox_Main
        '
        Me.GroupBox_Main.BackColor = System.Drawing.Color.White
        Me.GroupBox_Main.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.Blue1
        resources.ApplyResources(Me.GroupBox_Main, "GroupBox_Main")
        Me.GroupBox_Main.Controls.Add(Me.PBar1)
        Me.GroupBox_Main.Controls.Add(Me.CheckBoxCap)
        Me.GroupBox_Main.Controls.Add(Me.btnNotes)
        Me.GroupBox_Main.Controls.Add(Me.btnIE)
        Me.GroupBox_Main.Controls.Add(Me.btnOption)
        Me.GroupBox_Main.Controls.Add(Me.btnSave)
        Me.GroupBox_Main.Controls.Add(Me.Panel3)
        Me.GroupBox_Main.Controls.Add(Me.Panel2)
        Me.GroupBox_Main.Controls.Add(Me.btnAnalyze)
        Me.GroupBox_Main.Controls.Add(Me.Label1)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox4)
        Me.GroupBox_Main.Name = "GroupBox_Main"
        Me.GroupBox_Main.TabStop = False
        '
        'PBar1
        '
        resources.ApplyResources(Me.PBar1, "PBar1")
        Me.PBar1.Minimum = 20
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Step = 1
        Me.PBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PBar1.Value = 20
        '
        'CheckBoxCap
        '
        resources.ApplyResources(Me.CheckBoxCap, "CheckBoxCap")
        Me.CheckBoxCap.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxCap.Name = "CheckBoxCap"
        Me.CheckBoxCap.UseVisualStyleBackColor = False
        '
        'btnNotes
        '
        Me.btnNotes.BackColor = System.Drawing.Color.Transparent
        Me.btnNotes.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.YellowButtonL
        resources.ApplyResources(Me.btnNotes, "btnNotes")
        Me.btnNotes.FlatAppearance.BorderSize = 0
        Me.btnNotes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNotes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNotes.ForeColor = System.Drawing.Color.Black
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.UseVisualStyleBackColor = False
        '
        'btnIE
        '
        Me.btnIE.BackColor = System.Drawing.Color.Transparent
        Me.btnIE.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnIE, "btnIE")
        Me.btnIE.FlatAppearance.BorderSize = 0
        Me.btnIE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnIE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnIE.ForeColor = System.Drawing.Color.Black
        Me.btnIE.Name = "btnIE"
        Me.btnIE.UseVisualStyleBackColor = False
        '
        'btnOption
        '
        Me.btnOption.BackColor = System.Drawing.Color.Transparent
        Me.btnOption.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnOption, "btnOption")
        Me.btnOption.FlatAppearance.BorderSize = 0
        Me.btnOption.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnOption.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnOption.ForeColor = System.Drawing.Color.Black
        Me.btnOption.Name = "btnOption"
        Me.btnOption.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.GreenButton
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Name = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.RB_Frozen)
        Me.Panel3.Controls.Add(Me.RB_Live)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'RB_Frozen
        '
        resources.ApplyResources(Me.RB_Frozen, "RB_Frozen")
        Me.RB_Frozen.BackColor = System.Drawing.Color.Transparent
        Me.RB_Frozen.Name = "RB_Frozen"
        Me.RB_Frozen.TabStop = True
        Me.RB_Frozen.UseVisualStyleBackColor = False
        '
        'RB_Live
        '
        resources.ApplyResources(Me.RB_Live, "RB_Live")
        Me.RB_Live.BackColor = System.Drawing.Color.Transparent
        Me.RB_Live.Name = "RB_Live"
        Me.RB_Live.TabStop = True
        Me.RB_Live.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.RB_MPO)
        Me.Panel2.Controls.Add(Me.RB_MM)
        Me.Panel2.Controls.Add(Me.RB_SM)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'RB_MPO
        '
        resources.ApplyResources(Me.RB_MPO, "RB_MPO")
        Me.RB_MPO.BackColor = System.Drawing.Color.Transparent
        Me.RB_MPO.Name = "RB_MPO"
        Me.RB_MPO.UseVisualStyleBackColor = False
        '
        'RB_MM
        '
        resources.ApplyResources(Me.RB_MM, "RB_MM")
        Me.RB_MM.BackColor = System.Drawing.Color.Transparent
        Me.RB_MM.Name = "RB_MM"
        Me.RB_MM.UseVisualStyleBackColor = False
        '
        'RB_SM
        '
        resources.ApplyResources(Me.RB_SM, "RB_SM")
        Me.RB_SM.BackColor = System.Drawing.Color.Transparent
        Me.RB_SM.Checked = True
        Me.RB_SM.Name = "RB_SM"
        Me.RB_SM.TabStop = True
        Me.RB_SM.UseVisualStyleBackColor = False
        '
        'btnAnalyze
        '
        Me.btnAnalyze.BackColor = System.Drawing.Color.Transparent
        Me.btnAnalyze.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.GreenButton
        resources.ApplyResources(Me.btnAnalyze, "btnAnalyze")
        Me.btnAnalyze.FlatAppearance.BorderSize = 0
        Me.btnAnalyze.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAnalyze.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAnalyze.ForeColor = System.Drawing.Color.White
        Me.btnAnalyze.Name = "btnAnalyze"
        Me.btnAnalyze.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.ObraliaLogo_small
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'GroupBox_MZA
        '
        Me.GroupBox_MZA.BackColor = System.Drawing.Color.White
        Me.GroupBox_MZA.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.Blue1
        resources.ApplyResources(Me.GroupBox_MZA, "GroupBox_MZA")
        Me.GroupBox_MZA.Controls.Add(Me.PictureBox5)
        Me.GroupBox_MZA.Controls.Add(Me.PictureBox2)
        Me.GroupBox_MZA.Controls.Add(Me.btnReset)
        Me.GroupBox_MZA.Controls.Add(Me.GTrackBar_MZA)
        Me.GroupBox_MZA.Controls.Add(Me.btnUp)
        Me.GroupBox_MZA.Controls.Add(Me.btnLeft)
        Me.GroupBox_MZA.Controls.Add(Me.btnRight)
        Me.GroupBox_MZA.Controls.Add(Me.btnDown)
        Me.GroupBox_MZA.Controls.Add(Me.btnExit2Live)
        Me.GroupBox_MZA.Controls.Add(Me.btnCap)
        Me.GroupBox_MZA.Controls.Add(Me.btnLive)
        Me.GroupBox_MZA.Controls.Add(Me.btnRing)
        Me.GroupBox_MZA.Controls.Add(Me.Label12)
        Me.GroupBox_MZA.Name = "GroupBox_MZA"
        Me.GroupBox_MZA.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.CircleBig
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.CircleSmall
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.Transparent
        Me.btnReset.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.blue_round
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.FlatAppearance.BorderSize = 0
        Me.btnReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnReset.ForeColor = System.Drawing.Color.White
        Me.btnReset.Name = "btnReset"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'GTrackBar_MZA
        '
        Me.GTrackBar_MZA.BackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_MZA.BrushStyle = gTrackBar.gTrackBar.eBrushStyle.Solid
        Me.GTrackBar_MZA.ChangeLarge = 2
        Me.GTrackBar_MZA.FloatValue = False
        Me.GTrackBar_MZA.Label = ""
        resources.ApplyResources(Me.GTrackBar_MZA, "GTrackBar_MZA")
        Me.GTrackBar_MZA.MaxValue = 150
        Me.GTrackBar_MZA.MinValue = -150
        Me.GTrackBar_MZA.Name = "GTrackBar_MZA"
        Me.GTrackBar_MZA.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.GTrackBar_MZA.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        ColorLinearGradient1.ColorA = System.Drawing.Color.SteelBlue
        ColorLinearGradient1.ColorB = System.Drawing.Color.White
        Me.GTrackBar_MZA.SliderColorHigh = ColorLinearGradient1
        ColorLinearGradient2.ColorA = System.Drawing.Color.White
        ColorLinearGradient2.ColorB = System.Drawing.Color.SteelBlue
        Me.GTrackBar_MZA.SliderColorLow = ColorLinearGradient2
        Me.GTrackBar_MZA.SliderImage = Global.ZALDAVO.My.Resources.Resources.blue_slider_button
        Me.GTrackBar_MZA.SliderShape = gTrackBar.gTrackBar.eShape.Rectangle
        Me.GTrackBar_MZA.SliderSize = New System.Drawing.Size(25, 25)
        Me.GTrackBar_MZA.SliderWidthHigh = 20.0!
        Me.GTrackBar_MZA.SliderWidthLow = 20.0!
        Me.GTrackBar_MZA.TickInterval = 2
        Me.GTrackBar_MZA.TickThickness = 1.0!
        Me.GTrackBar_MZA.UpDownShow = False
        Me.GTrackBar_MZA.Value = 0
        Me.GTrackBar_MZA.ValueAdjusted = 0.0!
        Me.GTrackBar_MZA.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_MZA.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.GTrackBar_MZA.ValueStrFormat = Nothing
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.Transparent
        Me.btnUp.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.UpButton
        resources.ApplyResources(Me.btnUp, "btnUp")
        Me.btnUp.FlatAppearance.BorderSize = 0
        Me.btnUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnUp.ForeColor = System.Drawing.Color.White
        Me.btnUp.Name = "btnUp"
        Me.btnUp.UseVisualStyleBackColor = False
        '
        'btnLeft
        '
        Me.btnLeft.BackColor = System.Drawing.Color.Transparent
        Me.btnLeft.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.LeftButton
        resources.ApplyResources(Me.btnLeft, "btnLeft")
        Me.btnLeft.FlatAppearance.BorderSize = 0
        Me.btnLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLeft.ForeColor = System.Drawing.Color.White
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.UseVisualStyleBackColor = False
        '
        'btnRight
        '
        Me.btnRight.BackColor = System.Drawing.Color.Transparent
        Me.btnRight.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.RightButton
        resources.ApplyResources(Me.btnRight, "btnRight")
        Me.btnRight.FlatAppearance.BorderSize = 0
        Me.btnRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRight.ForeColor = System.Drawing.Color.White
        Me.btnRight.Name = "btnRight"
        Me.btnRight.UseVisualStyleBackColor = False
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.Transparent
        Me.btnDown.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.DownButton
        resources.ApplyResources(Me.btnDown, "btnDown")
        Me.btnDown.FlatAppearance.BorderSize = 0
        Me.btnDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDown.ForeColor = System.Drawing.Color.White
        Me.btnDown.Name = "btnDown"
        Me.btnDown.UseVisualStyleBackColor = False
        '
        'btnExit2Live
        '
        Me.btnExit2Live.BackColor = System.Drawing.Color.Transparent
        Me.btnExit2Live.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.RedButton
        resources.ApplyResources(Me.btnExit2Live, "btnExit2Live")
        Me.btnExit2Live.FlatAppearance.BorderSize = 0
        Me.btnExit2Live.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnExit2Live.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnExit2Live.ForeColor = System.Drawing.Color.White
        Me.btnExit2Live.Name = "btnExit2Live"
        Me.btnExit2Live.UseVisualStyleBackColor = False
        '
        'btnCap
        '
        Me.btnCap.BackColor = System.Drawing.Color.Transparent
        Me.btnCap.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.GreenButtonS
        resources.ApplyResources(Me.btnCap, "btnCap")
        Me.btnCap.FlatAppearance.BorderSize = 0
        Me.btnCap.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCap.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCap.ForeColor = System.Drawing.Color.White
        Me.btnCap.Name = "btnCap"
        Me.btnCap.UseVisualStyleBackColor = False
        '
        'btnLive
        '
        Me.btnLive.BackColor = System.Drawing.Color.Transparent
        Me.btnLive.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.BlueButton
        resources.ApplyResources(Me.btnLive, "btnLive")
        Me.btnLive.FlatAppearance.BorderSize = 0
        Me.btnLive.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLive.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLive.ForeColor = System.Drawing.Color.White
        Me.btnLive.Name = "btnLive"
        Me.btnLive.UseVisualStyleBackColor = False
        '
        'btnRing
        '
        Me.btnRing.BackColor = System.Drawing.Color.Transparent
        Me.btnRing.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.BlueButton
        resources.ApplyResources(Me.btnRing, "btnRing")
        Me.btnRing.FlatAppearance.BorderSize = 0
        Me.btnRing.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRing.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRing.ForeColor = System.Drawing.Color.White
        Me.btnRing.Name = "btnRing"
        Me.btnRing.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label12.Name = "Label12"
        '
        'GroupBox_DZ
        '
        Me.GroupBox_DZ.BackColor = System.Drawing.Color.White
        Me.GroupBox_DZ.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.Blue1
        resources.ApplyResources(Me.GroupBox_DZ, "GroupBox_DZ")
        Me.GroupBox_DZ.Controls.Add(Me.GTrackBar_Zoom)
        Me.GroupBox_DZ.Controls.Add(Me.btnCenter)
        Me.GroupBox_DZ.Controls.Add(Me.lblZoomValue)
        Me.GroupBox_DZ.Controls.Add(Me.btnOptionZoom)
        Me.GroupBox_DZ.Controls.Add(Me.btnSaveZoom)
        Me.GroupBox_DZ.Controls.Add(Me.btnZoomUp)
        Me.GroupBox_DZ.Controls.Add(Me.btnZoomLeft)
        Me.GroupBox_DZ.Controls.Add(Me.btnZoomRight)
        Me.GroupBox_DZ.Controls.Add(Me.btnZoomDown)
        Me.GroupBox_DZ.Controls.Add(Me.Label6)
        Me.GroupBox_DZ.Name = "GroupBox_DZ"
        Me.GroupBox_DZ.TabStop = False
        '
        'GTrackBar_Zoom
        '
        Me.GTrackBar_Zoom.BackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_Zoom.BrushStyle = gTrackBar.gTrackBar.eBrushStyle.Solid
        Me.GTrackBar_Zoom.ChangeSmall = 2
        Me.GTrackBar_Zoom.FloatValue = False
        Me.GTrackBar_Zoom.Label = ""
        resources.ApplyResources(Me.GTrackBar_Zoom, "GTrackBar_Zoom")
        Me.GTrackBar_Zoom.MaxValue = 30
        Me.GTrackBar_Zoom.MinValue = 10
        Me.GTrackBar_Zoom.Name = "GTrackBar_Zoom"
        Me.GTrackBar_Zoom.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.GTrackBar_Zoom.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        ColorLinearGradient3.ColorA = System.Drawing.Color.SteelBlue
        ColorLinearGradient3.ColorB = System.Drawing.Color.White
        Me.GTrackBar_Zoom.SliderColorHigh = ColorLinearGradient3
        ColorLinearGradient4.ColorA = System.Drawing.Color.White
        ColorLinearGradient4.ColorB = System.Drawing.Color.SteelBlue
        Me.GTrackBar_Zoom.SliderColorLow = ColorLinearGradient4
        Me.GTrackBar_Zoom.SliderImage = Global.ZALDAVO.My.Resources.Resources.blue_slider_button
        Me.GTrackBar_Zoom.SliderShape = gTrackBar.gTrackBar.eShape.Rectangle
        Me.GTrackBar_Zoom.SliderSize = New System.Drawing.Size(25, 25)
        Me.GTrackBar_Zoom.SliderWidthHigh = 20.0!
        Me.GTrackBar_Zoom.SliderWidthLow = 20.0!
        Me.GTrackBar_Zoom.TickInterval = 2
        Me.GTrackBar_Zoom.TickThickness = 1.0!
        Me.GTrackBar_Zoom.UpDownShow = False
        Me.GTrackBar_Zoom.Value = 10
        Me.GTrackBar_Zoom.ValueAdjusted = 10.0!
        Me.GTrackBar_Zoom.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_Zoom.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.GTrackBar_Zoom.ValueStrFormat = Nothing
        '
        'btnCenter
        '
        Me.btnCenter.BackColor = System.Drawing.Color.Transparent
        Me.btnCenter.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.center_round
        resources.ApplyResources(Me.btnCenter, "btnCenter")
        Me.btnCenter.FlatAppearance.BorderSize = 0
        Me.btnCenter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCenter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCenter.ForeColor = System.Drawing.Color.White
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.UseVisualStyleBackColor = False
        '
        'lblZoomValue
        '
        Me.lblZoomValue.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblZoomValue, "lblZoomValue")
        Me.lblZoomValue.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblZoomValue.Name = "lblZoomValue"
        '
        'btnOptionZoom
        '
        Me.btnOptionZoom.BackColor = System.Drawing.Color.Transparent
        Me.btnOptionZoom.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.YellowButtonL
        resources.ApplyResources(Me.btnOptionZoom, "btnOptionZoom")
        Me.btnOptionZoom.FlatAppearance.BorderSize = 0
        Me.btnOptionZoom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnOptionZoom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnOptionZoom.ForeColor = System.Drawing.Color.Black
        Me.btnOptionZoom.Name = "btnOptionZoom"
        Me.btnOptionZoom.UseVisualStyleBackColor = False
        '
        'btnSaveZoom
        '
        Me.btnSaveZoom.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveZoom.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.GreenButton
        resources.ApplyResources(Me.btnSaveZoom, "btnSaveZoom")
        Me.btnSaveZoom.FlatAppearance.BorderSize = 0
        Me.btnSaveZoom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSaveZoom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSaveZoom.ForeColor = System.Drawing.Color.White
        Me.btnSaveZoom.Name = "btnSaveZoom"
        Me.btnSaveZoom.UseVisualStyleBackColor = False
        '
        'btnZoomUp
        '
        Me.btnZoomUp.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomUp.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.UpButton
        resources.ApplyResources(Me.btnZoomUp, "btnZoomUp")
        Me.btnZoomUp.FlatAppearance.BorderSize = 0
        Me.btnZoomUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnZoomUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnZoomUp.ForeColor = System.Drawing.Color.White
        Me.btnZoomUp.Name = "btnZoomUp"
        Me.btnZoomUp.UseVisualStyleBackColor = False
        '
        'btnZoomLeft
        '
        Me.btnZoomLeft.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomLeft.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.LeftButton
        resources.ApplyResources(Me.btnZoomLeft, "btnZoomLeft")
        Me.btnZoomLeft.FlatAppearance.BorderSize = 0
        Me.btnZoomLeft.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnZoomLeft.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnZoomLeft.ForeColor = System.Drawing.Color.White
        Me.btnZoomLeft.Name = "btnZoomLeft"
        Me.btnZoomLeft.UseVisualStyleBackColor = False
        '
        'btnZoomRight
        '
        Me.btnZoomRight.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomRight.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.RightButton
        resources.ApplyResources(Me.btnZoomRight, "btnZoomRight")
        Me.btnZoomRight.FlatAppearance.BorderSize = 0
        Me.btnZoomRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnZoomRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnZoomRight.ForeColor = System.Drawing.Color.White
        Me.btnZoomRight.Name = "btnZoomRight"
        Me.btnZoomRight.UseVisualStyleBackColor = False
        '
        'btnZoomDown
        '
        Me.btnZoomDown.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomDown.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.DownButton
        resources.ApplyResources(Me.btnZoomDown, "btnZoomDown")
        Me.btnZoomDown.FlatAppearance.BorderSize = 0
        Me.btnZoomDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnZoomDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnZoomDown.ForeColor = System.Drawing.Color.White
        Me.btnZoomDown.Name = "btnZoomDown"
        Me.btnZoomDown.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Name = "Label6"
        '
        'Panel_IE
        '
        Me.Panel_IE.BackColor = System.Drawing.Color.White
        Me.Panel_IE.Controls.Add(Me.btnIF)
        Me.Panel_IE.Controls.Add(Me.btnDelFile)
        Me.Panel_IE.Controls.Add(Me.btnFilelist)
        resources.ApplyResources(Me.Panel_IE, "Panel_IE")
        Me.Panel_IE.Name = "Panel_IE"
        '
        'btnIF
        '
        Me.btnIF.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.Small_yellow_button2
        resources.ApplyResources(Me.btnIF, "btnIF")
        Me.btnIF.FlatAppearance.BorderSize = 0
        Me.btnIF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnIF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnIF.ForeColor = System.Drawing.Color.Black
        Me.btnIF.Name = "btnIF"
        Me.btnIF.UseVisualStyleBackColor = True
        '
        'btnDelFile
        '
        Me.btnDelFile.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.small_red_button
        resources.ApplyResources(Me.btnDelFile, "btnDelFile")
        Me.btnDelFile.FlatAppearance.BorderSize = 0
        Me.btnDelFile.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDelFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDelFile.ForeColor = System.Drawing.Color.White
        Me.btnDelFile.Name = "btnDelFile"
        Me.btnDelFile.UseVisualStyleBackColor = True
        '
        'btnFilelist
        '
        Me.btnFilelist.BackgroundImage = Global.ZALDAVO.My.Resources.Resources.Small_blue_button2
        resources.ApplyResources(Me.btnFilelist, "btnFilelist")
        Me.btnFilelist.FlatAppearance.BorderSize = 0
        Me.btnFilelist.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFilelist.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFilelist.ForeColor = System.Drawing.Color.White
        Me.btnFilelist.Name = "btnFilelist"
        Me.btnFilelist.UseVisualStyleBackColor = True
        '
        'Main
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel_IE)
        Me.Controls.Add(Me.FileListBox1)
        Me.Controls.Add(Me.GroupBox_DZ)
        Me.Controls.Add(Me.GroupBox_MZA)
        Me.Controls.Add(Me.GroupBox_Main)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.AxU)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.AxVideoCap1)
        Me.KeyPreview = True
        Me.Name = "Main"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxVideoCap1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Main.ResumeLayout(False)
        Me.GroupBox_Main.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_MZA.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_DZ.ResumeLayout(False)
        Me.Panel_IE.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
