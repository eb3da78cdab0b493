<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Options))
        Dim ColorLinearGradient1 As gTrackBar.ColorLinearGradient = New gTrackBar.ColorLinearGradient
        Dim ColorLinearGradient2 As gTrackBar.ColorLinearGradient = New gTrackBar.ColorLinearGradient
        Dim ColorLinearGradient3 As gTrackBar.ColorLinearGradient = New gTrackBar.ColorLinearGradient
        Dim ColorLinearGradient4 As gTrackBar.ColorLinearGradient = New gTrackBar.ColorLinearGradient
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.Timer_Dog = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Video = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.CheckBoxDis = New System.Windows.Forms.CheckBox
        Me.CheckBoxWV = New System.Windows.Forms.CheckBox
        Me.CheckBoxFB = New System.Windows.Forms.CheckBox
        Me.cbVideoFormat = New System.Windows.Forms.ComboBox
        Me.lbVideoDevice = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GTrackBar_Contrast = New gTrackBar.gTrackBar
        Me.GTrackBar_Brightness = New gTrackBar.gTrackBar
        Me.lblContrast = New System.Windows.Forms.Label
        Me.lblBrightness = New System.Windows.Forms.Label
        Me.Panel_FileFormat = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RBExtendR = New System.Windows.Forms.RadioButton
        Me.RBStandardR = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.chSum = New System.Windows.Forms.CheckBox
        Me.txtFilePath = New System.Windows.Forms.Label
        Me.btnFBD = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtSN = New System.Windows.Forms.MaskedTextBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBase = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.btnUserGuide = New System.Windows.Forms.Button
        Me.btnCriteria = New System.Windows.Forms.Button
        Me.btnManualAdjust = New System.Windows.Forms.Button
        Me.btnZoom = New System.Windows.Forms.Button
        Me.btnSummaryReport = New System.Windows.Forms.Button
        Me.txtReport = New System.Windows.Forms.TextBox
        Me.Panel_Video.SuspendLayout()
        Me.Panel_FileFormat.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImage = My.Resources.Resources.RedButtonL
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BackgroundImage = My.Resources.Resources.GreenButton
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Timer_Dog
        '
        Me.Timer_Dog.Interval = 200
        '
        'Panel_Video
        '
        Me.Panel_Video.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Video.Controls.Add(Me.Label19)
        Me.Panel_Video.Controls.Add(Me.Label18)
        Me.Panel_Video.Controls.Add(Me.Label17)
        Me.Panel_Video.Controls.Add(Me.CheckBoxDis)
        Me.Panel_Video.Controls.Add(Me.CheckBoxWV)
        Me.Panel_Video.Controls.Add(Me.CheckBoxFB)
        Me.Panel_Video.Controls.Add(Me.cbVideoFormat)
        Me.Panel_Video.Controls.Add(Me.lbVideoDevice)
        Me.Panel_Video.Controls.Add(Me.Label2)
        Me.Panel_Video.Controls.Add(Me.Label1)
        Me.Panel_Video.Controls.Add(Me.GTrackBar_Contrast)
        Me.Panel_Video.Controls.Add(Me.GTrackBar_Brightness)
        Me.Panel_Video.Controls.Add(Me.lblContrast)
        Me.Panel_Video.Controls.Add(Me.lblBrightness)
        resources.ApplyResources(Me.Panel_Video, "Panel_Video")
        Me.Panel_Video.Name = "Panel_Video"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        '
        'CheckBoxDis
        '
        resources.ApplyResources(Me.CheckBoxDis, "CheckBoxDis")
        Me.CheckBoxDis.Name = "CheckBoxDis"
        Me.CheckBoxDis.UseVisualStyleBackColor = True
        '
        'CheckBoxWV
        '
        resources.ApplyResources(Me.CheckBoxWV, "CheckBoxWV")
        Me.CheckBoxWV.Name = "CheckBoxWV"
        Me.CheckBoxWV.UseVisualStyleBackColor = True
        '
        'CheckBoxFB
        '
        resources.ApplyResources(Me.CheckBoxFB, "CheckBoxFB")
        Me.CheckBoxFB.Name = "CheckBoxFB"
        Me.CheckBoxFB.UseVisualStyleBackColor = True
        '
        'cbVideoFormat
        '
        Me.cbVideoFormat.FormattingEnabled = True
        resources.ApplyResources(Me.cbVideoFormat, "cbVideoFormat")
        Me.cbVideoFormat.Name = "cbVideoFormat"
        '
        'lbVideoDevice
        '
        Me.lbVideoDevice.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lbVideoDevice, "lbVideoDevice")
        Me.lbVideoDevice.Name = "lbVideoDevice"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'GTrackBar_Contrast
        '
        Me.GTrackBar_Contrast.BackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_Contrast.BrushStyle = gTrackBar.gTrackBar.eBrushStyle.Gradient
        Me.GTrackBar_Contrast.FloatValue = False
        Me.GTrackBar_Contrast.Label = ""
        resources.ApplyResources(Me.GTrackBar_Contrast, "GTrackBar_Contrast")
        Me.GTrackBar_Contrast.MaxValue = 60
        Me.GTrackBar_Contrast.MinValue = 10
        Me.GTrackBar_Contrast.Name = "GTrackBar_Contrast"
        Me.GTrackBar_Contrast.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.GTrackBar_Contrast.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        ColorLinearGradient1.ColorA = System.Drawing.Color.SteelBlue
        ColorLinearGradient1.ColorB = System.Drawing.Color.White
        Me.GTrackBar_Contrast.SliderColorHigh = ColorLinearGradient1
        ColorLinearGradient2.ColorA = System.Drawing.Color.White
        ColorLinearGradient2.ColorB = System.Drawing.Color.SteelBlue
        Me.GTrackBar_Contrast.SliderColorLow = ColorLinearGradient2
        Me.GTrackBar_Contrast.SliderImage = My.Resources.Resources.blue_slider_button
        Me.GTrackBar_Contrast.SliderShape = gTrackBar.gTrackBar.eShape.Square
        Me.GTrackBar_Contrast.SliderSize = New System.Drawing.Size(25, 25)
        Me.GTrackBar_Contrast.SliderWidthHigh = 20.0!
        Me.GTrackBar_Contrast.SliderWidthLow = 20.0!
        Me.GTrackBar_Contrast.TickInterval = 2
        Me.GTrackBar_Contrast.TickThickness = 1.0!
        Me.GTrackBar_Contrast.UpDownShow = False
        Me.GTrackBar_Contrast.Value = 10
        Me.GTrackBar_Contrast.ValueAdjusted = 10.0!
        Me.GTrackBar_Contrast.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_Contrast.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.GTrackBar_Contrast.ValueStrFormat = Nothing
        '
        'GTrackBar_Brightness
        '
        Me.GTrackBar_Brightness.BackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_Brightness.BrushStyle = gTrackBar.gTrackBar.eBrushStyle.Gradient
        Me.GTrackBar_Brightness.FloatValue = False
        Me.GTrackBar_Brightness.Label = ""
        resources.ApplyResources(Me.GTrackBar_Brightness, "GTrackBar_Brightness")
        Me.GTrackBar_Brightness.MaxValue = 60
        Me.GTrackBar_Brightness.MinValue = 10
        Me.GTrackBar_Brightness.Name = "GTrackBar_Brightness"
        Me.GTrackBar_Brightness.SliderCapEnd = System.Drawing.Drawing2D.LineCap.Square
        Me.GTrackBar_Brightness.SliderCapStart = System.Drawing.Drawing2D.LineCap.Square
        ColorLinearGradient3.ColorA = System.Drawing.Color.SteelBlue
        ColorLinearGradient3.ColorB = System.Drawing.Color.White
        Me.GTrackBar_Brightness.SliderColorHigh = ColorLinearGradient3
        ColorLinearGradient4.ColorA = System.Drawing.Color.White
        ColorLinearGradient4.ColorB = System.Drawing.Color.SteelBlue
        Me.GTrackBar_Brightness.SliderColorLow = ColorLinearGradient4
        Me.GTrackBar_Brightness.SliderImage = My.Resources.Resources.blue_slider_button
        Me.GTrackBar_Brightness.SliderShape = gTrackBar.gTrackBar.eShape.Square
        Me.GTrackBar_Brightness.SliderSize = New System.Drawing.Size(25, 25)
        Me.GTrackBar_Brightness.SliderWidthHigh = 20.0!
        Me.GTrackBar_Brightness.SliderWidthLow = 20.0!
        Me.GTrackBar_Brightness.TickInterval = 2
        Me.GTrackBar_Brightness.TickThickness = 1.0!
        Me.GTrackBar_Brightness.UpDownShow = False
        Me.GTrackBar_Brightness.Value = 10
        Me.GTrackBar_Brightness.ValueAdjusted = 10.0!
        Me.GTrackBar_Brightness.ValueBoxBackColor = System.Drawing.Color.Transparent
        Me.GTrackBar_Brightness.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.GTrackBar_Brightness.ValueStrFormat = Nothing
        '
        'lblContrast
        '
        resources.ApplyResources(Me.lblContrast, "lblContrast")
        Me.lblContrast.ForeColor = System.Drawing.Color.Black
        Me.lblContrast.Name = "lblContrast"
        '
        'lblBrightness
        '
        resources.ApplyResources(Me.lblBrightness, "lblBrightness")
        Me.lblBrightness.ForeColor = System.Drawing.Color.Black
        Me.lblBrightness.Name = "lblBrightness"
        '
        'Panel_FileFormat
        '
        Me.Panel_FileFormat.BackColor = System.Drawing.Color.Transparent
        Me.Panel_FileFormat.Controls.Add(Me.Label21)
        Me.Panel_FileFormat.Controls.Add(Me.Panel5)
        Me.Panel_FileFormat.Controls.Add(Me.Panel4)
        Me.Panel_FileFormat.Controls.Add(Me.Label6)
        Me.Panel_FileFormat.Controls.Add(Me.chSum)
        Me.Panel_FileFormat.Controls.Add(Me.txtFilePath)
        Me.Panel_FileFormat.Controls.Add(Me.btnFBD)
        Me.Panel_FileFormat.Controls.Add(Me.Label13)
        Me.Panel_FileFormat.Controls.Add(Me.Label14)
        Me.Panel_FileFormat.Controls.Add(Me.btnNew)
        Me.Panel_FileFormat.Controls.Add(Me.txtReport)
        Me.Panel_FileFormat.Controls.Add(Me.Label10)
        Me.Panel_FileFormat.Controls.Add(Me.txtSN)
        Me.Panel_FileFormat.Controls.Add(Me.btnReset)
        Me.Panel_FileFormat.Controls.Add(Me.Label12)
        Me.Panel_FileFormat.Controls.Add(Me.Label5)
        Me.Panel_FileFormat.Controls.Add(Me.txtBase)
        Me.Panel_FileFormat.Controls.Add(Me.Label11)
        Me.Panel_FileFormat.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.Panel_FileFormat, "Panel_FileFormat")
        Me.Panel_FileFormat.Name = "Panel_FileFormat"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton6)
        Me.Panel5.Controls.Add(Me.RadioButton5)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'RadioButton6
        '
        resources.ApplyResources(Me.RadioButton6, "RadioButton6")
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        resources.ApplyResources(Me.RadioButton5, "RadioButton5")
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RBExtendR)
        Me.Panel4.Controls.Add(Me.RBStandardR)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'RBExtendR
        '
        resources.ApplyResources(Me.RBExtendR, "RBExtendR")
        Me.RBExtendR.Name = "RBExtendR"
        Me.RBExtendR.UseVisualStyleBackColor = True
        '
        'RBStandardR
        '
        resources.ApplyResources(Me.RBStandardR, "RBStandardR")
        Me.RBStandardR.Checked = True
        Me.RBStandardR.Name = "RBStandardR"
        Me.RBStandardR.TabStop = True
        Me.RBStandardR.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'chSum
        '
        resources.ApplyResources(Me.chSum, "chSum")
        Me.chSum.Name = "chSum"
        Me.chSum.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtFilePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFilePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.txtFilePath, "txtFilePath")
        Me.txtFilePath.MaximumSize = New System.Drawing.Size(259, 64)
        Me.txtFilePath.MinimumSize = New System.Drawing.Size(259, 22)
        Me.txtFilePath.Name = "txtFilePath"
        '
        'btnFBD
        '
        Me.btnFBD.BackgroundImage = My.Resources.Resources.Small_yellow_button2
        resources.ApplyResources(Me.btnFBD, "btnFBD")
        Me.btnFBD.FlatAppearance.BorderSize = 0
        Me.btnFBD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFBD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFBD.Name = "btnFBD"
        Me.btnFBD.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'btnNew
        '
        Me.btnNew.BackgroundImage = My.Resources.Resources.Small_blue_button2
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNew.ForeColor = System.Drawing.Color.White
        Me.btnNew.Name = "btnNew"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtSN
        '
        resources.ApplyResources(Me.txtSN, "txtSN")
        Me.txtSN.Name = "txtSN"
        '
        'btnReset
        '
        Me.btnReset.BackgroundImage = My.Resources.Resources.Small_blue_button2
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.FlatAppearance.BorderSize = 0
        Me.btnReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnReset.ForeColor = System.Drawing.Color.White
        Me.btnReset.Name = "btnReset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtBase
        '
        resources.ApplyResources(Me.txtBase, "txtBase")
        Me.txtBase.Name = "txtBase"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RadioButton4)
        Me.Panel3.Controls.Add(Me.RadioButton3)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'btnUserGuide
        '
        Me.btnUserGuide.BackColor = System.Drawing.Color.Transparent
        Me.btnUserGuide.BackgroundImage = My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnUserGuide, "btnUserGuide")
        Me.btnUserGuide.FlatAppearance.BorderSize = 0
        Me.btnUserGuide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnUserGuide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnUserGuide.ForeColor = System.Drawing.Color.Black
        Me.btnUserGuide.Name = "btnUserGuide"
        Me.btnUserGuide.UseVisualStyleBackColor = False
        '
        'btnCriteria
        '
        Me.btnCriteria.BackColor = System.Drawing.Color.Transparent
        Me.btnCriteria.BackgroundImage = My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnCriteria, "btnCriteria")
        Me.btnCriteria.FlatAppearance.BorderSize = 0
        Me.btnCriteria.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCriteria.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCriteria.ForeColor = System.Drawing.Color.Black
        Me.btnCriteria.Name = "btnCriteria"
        Me.btnCriteria.UseVisualStyleBackColor = False
        '
        'btnManualAdjust
        '
        Me.btnManualAdjust.BackColor = System.Drawing.Color.Transparent
        Me.btnManualAdjust.BackgroundImage = My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnManualAdjust, "btnManualAdjust")
        Me.btnManualAdjust.FlatAppearance.BorderSize = 0
        Me.btnManualAdjust.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnManualAdjust.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnManualAdjust.ForeColor = System.Drawing.Color.Black
        Me.btnManualAdjust.Name = "btnManualAdjust"
        Me.btnManualAdjust.UseVisualStyleBackColor = False
        '
        'btnZoom
        '
        Me.btnZoom.BackColor = System.Drawing.Color.Transparent
        Me.btnZoom.BackgroundImage = My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnZoom, "btnZoom")
        Me.btnZoom.FlatAppearance.BorderSize = 0
        Me.btnZoom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnZoom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnZoom.ForeColor = System.Drawing.Color.Black
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.UseVisualStyleBackColor = False
        '
        'btnSummaryReport
        '
        Me.btnSummaryReport.BackColor = System.Drawing.Color.Transparent
        Me.btnSummaryReport.BackgroundImage = My.Resources.Resources.YellowButton
        resources.ApplyResources(Me.btnSummaryReport, "btnSummaryReport")
        Me.btnSummaryReport.FlatAppearance.BorderSize = 0
        Me.btnSummaryReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSummaryReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSummaryReport.ForeColor = System.Drawing.Color.Black
        Me.btnSummaryReport.Name = "btnSummaryReport"
        Me.btnSummaryReport.UseVisualStyleBackColor = False
        '
        'txtReport
        '
        resources.ApplyResources(Me.txtReport, "txtReport")
        Me.txtReport.Name = "txtReport"
        '
        'Options
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Blue1
        Me.Controls.Add(Me.btnSummaryReport)
        Me.Controls.Add(Me.btnZoom)
        Me.Controls.Add(Me.btnManualAdjust)
        Me.Controls.Add(Me.btnCriteria)
        Me.Controls.Add(Me.btnUserGuide)
        Me.Controls.Add(Me.Panel_FileFormat)
        Me.Controls.Add(Me.Panel_Video)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.Panel_Video.ResumeLayout(False)
        Me.Panel_Video.PerformLayout()
        Me.Panel_FileFormat.ResumeLayout(False)
        Me.Panel_FileFormat.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Timer_Dog As System.Windows.Forms.Timer
    Friend WithEvents Panel_Video As System.Windows.Forms.Panel
    Friend WithEvents lblContrast As System.Windows.Forms.Label
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents GTrackBar_Contrast As gTrackBar.gTrackBar
    Friend WithEvents GTrackBar_Brightness As gTrackBar.gTrackBar
    Friend WithEvents CheckBoxWV As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFB As System.Windows.Forms.CheckBox
    Friend WithEvents cbVideoFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lbVideoDevice As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_FileFormat As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxDis As System.Windows.Forms.CheckBox
    Friend WithEvents chSum As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilePath As System.Windows.Forms.Label
    Friend WithEvents btnFBD As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBase As System.Windows.Forms.TextBox
    Friend WithEvents btnUserGuide As System.Windows.Forms.Button
    Friend WithEvents btnCriteria As System.Windows.Forms.Button
    Friend WithEvents btnManualAdjust As System.Windows.Forms.Button
    Friend WithEvents btnZoom As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RBExtendR As System.Windows.Forms.RadioButton
    Friend WithEvents RBStandardR As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnSummaryReport As System.Windows.Forms.Button
    Friend WithEvents txtReport As System.Windows.Forms.TextBox
End Class
