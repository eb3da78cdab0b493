<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxOrg = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAna = New System.Windows.Forms.PictureBox()
        Me.lblOrg = New System.Windows.Forms.Label()
        Me.lblAna = New System.Windows.Forms.Label()
        Me.lblTimeCaption = New System.Windows.Forms.Label()
        Me.lblTT = New System.Windows.Forms.Label()
        Me.lblFileCaption = New System.Windows.Forms.Label()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.TTime = New System.Windows.Forms.TextBox()
        Me.lbFName = New System.Windows.Forms.Label()
        Me.PF = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblLimit = New System.Windows.Forms.Label()
        Me.lblZoneA = New System.Windows.Forms.Label()
        Me.lblTAS1 = New System.Windows.Forms.Label()
        Me.TAS1 = New System.Windows.Forms.TextBox()
        Me.CAS1 = New System.Windows.Forms.TextBox()
        Me.lblTAS2 = New System.Windows.Forms.Label()
        Me.TAS2 = New System.Windows.Forms.TextBox()
        Me.CAS2 = New System.Windows.Forms.TextBox()
        Me.lblTAD1 = New System.Windows.Forms.Label()
        Me.TAD1 = New System.Windows.Forms.TextBox()
        Me.CAD1 = New System.Windows.Forms.TextBox()
        Me.lblTAD2 = New System.Windows.Forms.Label()
        Me.TAD2 = New System.Windows.Forms.TextBox()
        Me.CAD2 = New System.Windows.Forms.TextBox()
        Me.lblZoneB = New System.Windows.Forms.Label()
        Me.lblTBS1 = New System.Windows.Forms.Label()
        Me.TBS1 = New System.Windows.Forms.TextBox()
        Me.CBS1 = New System.Windows.Forms.TextBox()
        Me.lblTBS2 = New System.Windows.Forms.Label()
        Me.TBS2 = New System.Windows.Forms.TextBox()
        Me.CBS2 = New System.Windows.Forms.TextBox()
        Me.lblTBD1 = New System.Windows.Forms.Label()
        Me.TBD1 = New System.Windows.Forms.TextBox()
        Me.CBD1 = New System.Windows.Forms.TextBox()
        Me.lblTBD2 = New System.Windows.Forms.Label()
        Me.TBD2 = New System.Windows.Forms.TextBox()
        Me.CBD2 = New System.Windows.Forms.TextBox()
        Me.lblTBD3 = New System.Windows.Forms.Label()
        Me.TBD3 = New System.Windows.Forms.TextBox()
        Me.CBD3 = New System.Windows.Forms.TextBox()
        Me.lblZoneD = New System.Windows.Forms.Label()
        Me.lblTDS1 = New System.Windows.Forms.Label()
        Me.TDS1 = New System.Windows.Forms.TextBox()
        Me.CDS1 = New System.Windows.Forms.TextBox()
        Me.lblTDD1 = New System.Windows.Forms.Label()
        Me.TDD1 = New System.Windows.Forms.TextBox()
        Me.CDD1 = New System.Windows.Forms.TextBox()
        Me.lblTDD2 = New System.Windows.Forms.Label()
        Me.TDD2 = New System.Windows.Forms.TextBox()
        Me.CDD2 = New System.Windows.Forms.TextBox()
        Me.Threshold = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOrg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(480, 360)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxOrg
        '
        Me.PictureBoxOrg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxOrg.Location = New System.Drawing.Point(12, 400)
        Me.PictureBoxOrg.Name = "PictureBoxOrg"
        Me.PictureBoxOrg.Size = New System.Drawing.Size(160, 120)
        Me.PictureBoxOrg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxOrg.TabStop = False
        '
        'PictureBoxAna
        '
        Me.PictureBoxAna.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxAna.Location = New System.Drawing.Point(184, 400)
        Me.PictureBoxAna.Name = "PictureBoxAna"
        Me.PictureBoxAna.Size = New System.Drawing.Size(160, 120)
        Me.PictureBoxAna.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAna.TabStop = False
        '
        'lblOrg
        '
        Me.lblOrg.AutoSize = True
        Me.lblOrg.Location = New System.Drawing.Point(12, 381)
        Me.lblOrg.Name = "lblOrg"
        Me.lblOrg.TabIndex = 3
        Me.lblOrg.Text = "Original"
        '
        'lblAna
        '
        Me.lblAna.AutoSize = True
        Me.lblAna.Location = New System.Drawing.Point(184, 381)
        Me.lblAna.Name = "lblAna"
        Me.lblAna.TabIndex = 4
        Me.lblAna.Text = "Analysed"
        '
        'lblTimeCaption
        '
        Me.lblTimeCaption.AutoSize = True
        Me.lblTimeCaption.Location = New System.Drawing.Point(356, 400)
        Me.lblTimeCaption.Name = "lblTimeCaption"
        Me.lblTimeCaption.TabIndex = 5
        Me.lblTimeCaption.Text = "Test time:"
        '
        'lblTT
        '
        Me.lblTT.AutoSize = True
        Me.lblTT.Location = New System.Drawing.Point(356, 418)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.TabIndex = 6
        '
        'lblFileCaption
        '
        Me.lblFileCaption.AutoSize = True
        Me.lblFileCaption.Location = New System.Drawing.Point(356, 444)
        Me.lblFileCaption.Name = "lblFileCaption"
        Me.lblFileCaption.TabIndex = 7
        Me.lblFileCaption.Text = "File:"
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Location = New System.Drawing.Point(356, 462)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.TabIndex = 8
        '
        'TTime
        '
        Me.TTime.Location = New System.Drawing.Point(356, 490)
        Me.TTime.Name = "TTime"
        Me.TTime.ReadOnly = True
        Me.TTime.Size = New System.Drawing.Size(20, 20)
        Me.TTime.TabIndex = 9
        Me.TTime.Visible = False
        '
        'lbFName
        '
        Me.lbFName.Location = New System.Drawing.Point(380, 490)
        Me.lbFName.Name = "lbFName"
        Me.lbFName.Size = New System.Drawing.Size(20, 20)
        Me.lbFName.TabIndex = 10
        Me.lbFName.Visible = False
        '
        'PF
        '
        Me.PF.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PF.Location = New System.Drawing.Point(510, 12)
        Me.PF.Name = "PF"
        Me.PF.Size = New System.Drawing.Size(330, 46)
        Me.PF.TabIndex = 11
        Me.PF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(696, 70)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.TabIndex = 12
        Me.lblCount.Text = "Count"
        '
        'lblLimit
        '
        Me.lblLimit.AutoSize = True
        Me.lblLimit.Location = New System.Drawing.Point(762, 70)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.TabIndex = 13
        Me.lblLimit.Text = "Limit"
        '
        'lblZoneA
        '
        Me.lblZoneA.AutoSize = True
        Me.lblZoneA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoneA.Location = New System.Drawing.Point(510, 95)
        Me.lblZoneA.Name = "lblZoneA"
        Me.lblZoneA.TabIndex = 14
        Me.lblZoneA.Text = "Zone A"
        '
        'lblTAS1
        '
        Me.lblTAS1.AutoSize = True
        Me.lblTAS1.Location = New System.Drawing.Point(566, 95)
        Me.lblTAS1.Name = "lblTAS1"
        Me.lblTAS1.TabIndex = 15
        Me.lblTAS1.Text = "Scratches, narrow"
        '
        'TAS1
        '
        Me.TAS1.BackColor = System.Drawing.Color.White
        Me.TAS1.Location = New System.Drawing.Point(696, 92)
        Me.TAS1.Name = "TAS1"
        Me.TAS1.ReadOnly = True
        Me.TAS1.Size = New System.Drawing.Size(56, 20)
        Me.TAS1.TabIndex = 16
        Me.TAS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CAS1
        '
        Me.CAS1.Location = New System.Drawing.Point(762, 92)
        Me.CAS1.Name = "CAS1"
        Me.CAS1.ReadOnly = True
        Me.CAS1.Size = New System.Drawing.Size(78, 20)
        Me.CAS1.TabIndex = 17
        Me.CAS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTAS2
        '
        Me.lblTAS2.AutoSize = True
        Me.lblTAS2.Location = New System.Drawing.Point(566, 121)
        Me.lblTAS2.Name = "lblTAS2"
        Me.lblTAS2.TabIndex = 18
        Me.lblTAS2.Text = "Scratches, wide"
        '
        'TAS2
        '
        Me.TAS2.BackColor = System.Drawing.Color.White
        Me.TAS2.Location = New System.Drawing.Point(696, 118)
        Me.TAS2.Name = "TAS2"
        Me.TAS2.ReadOnly = True
        Me.TAS2.Size = New System.Drawing.Size(56, 20)
        Me.TAS2.TabIndex = 19
        Me.TAS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CAS2
        '
        Me.CAS2.Location = New System.Drawing.Point(762, 118)
        Me.CAS2.Name = "CAS2"
        Me.CAS2.ReadOnly = True
        Me.CAS2.Size = New System.Drawing.Size(78, 20)
        Me.CAS2.TabIndex = 20
        Me.CAS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTAD1
        '
        Me.lblTAD1.AutoSize = True
        Me.lblTAD1.Location = New System.Drawing.Point(566, 147)
        Me.lblTAD1.Name = "lblTAD1"
        Me.lblTAD1.TabIndex = 21
        Me.lblTAD1.Text = "Defects, small"
        '
        'TAD1
        '
        Me.TAD1.BackColor = System.Drawing.Color.White
        Me.TAD1.Location = New System.Drawing.Point(696, 144)
        Me.TAD1.Name = "TAD1"
        Me.TAD1.ReadOnly = True
        Me.TAD1.Size = New System.Drawing.Size(56, 20)
        Me.TAD1.TabIndex = 22
        Me.TAD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CAD1
        '
        Me.CAD1.Location = New System.Drawing.Point(762, 144)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.ReadOnly = True
        Me.CAD1.Size = New System.Drawing.Size(78, 20)
        Me.CAD1.TabIndex = 23
        Me.CAD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTAD2
        '
        Me.lblTAD2.AutoSize = True
        Me.lblTAD2.Location = New System.Drawing.Point(566, 173)
        Me.lblTAD2.Name = "lblTAD2"
        Me.lblTAD2.TabIndex = 24
        Me.lblTAD2.Text = "Defects, large"
        '
        'TAD2
        '
        Me.TAD2.BackColor = System.Drawing.Color.White
        Me.TAD2.Location = New System.Drawing.Point(696, 170)
        Me.TAD2.Name = "TAD2"
        Me.TAD2.ReadOnly = True
        Me.TAD2.Size = New System.Drawing.Size(56, 20)
        Me.TAD2.TabIndex = 25
        Me.TAD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CAD2
        '
        Me.CAD2.Location = New System.Drawing.Point(762, 170)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.ReadOnly = True
        Me.CAD2.Size = New System.Drawing.Size(78, 20)
        Me.CAD2.TabIndex = 26
        Me.CAD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblZoneB
        '
        Me.lblZoneB.AutoSize = True
        Me.lblZoneB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoneB.Location = New System.Drawing.Point(510, 207)
        Me.lblZoneB.Name = "lblZoneB"
        Me.lblZoneB.TabIndex = 27
        Me.lblZoneB.Text = "Zone B"
        '
        'lblTBS1
        '
        Me.lblTBS1.AutoSize = True
        Me.lblTBS1.Location = New System.Drawing.Point(566, 207)
        Me.lblTBS1.Name = "lblTBS1"
        Me.lblTBS1.TabIndex = 28
        Me.lblTBS1.Text = "Scratches, narrow"
        '
        'TBS1
        '
        Me.TBS1.BackColor = System.Drawing.Color.White
        Me.TBS1.Location = New System.Drawing.Point(696, 204)
        Me.TBS1.Name = "TBS1"
        Me.TBS1.ReadOnly = True
        Me.TBS1.Size = New System.Drawing.Size(56, 20)
        Me.TBS1.TabIndex = 29
        Me.TBS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBS1
        '
        Me.CBS1.Location = New System.Drawing.Point(762, 204)
        Me.CBS1.Name = "CBS1"
        Me.CBS1.ReadOnly = True
        Me.CBS1.Size = New System.Drawing.Size(78, 20)
        Me.CBS1.TabIndex = 30
        Me.CBS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTBS2
        '
        Me.lblTBS2.AutoSize = True
        Me.lblTBS2.Location = New System.Drawing.Point(566, 233)
        Me.lblTBS2.Name = "lblTBS2"
        Me.lblTBS2.TabIndex = 31
        Me.lblTBS2.Text = "Scratches, wide"
        '
        'TBS2
        '
        Me.TBS2.BackColor = System.Drawing.Color.White
        Me.TBS2.Location = New System.Drawing.Point(696, 230)
        Me.TBS2.Name = "TBS2"
        Me.TBS2.ReadOnly = True
        Me.TBS2.Size = New System.Drawing.Size(56, 20)
        Me.TBS2.TabIndex = 32
        Me.TBS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBS2
        '
        Me.CBS2.Location = New System.Drawing.Point(762, 230)
        Me.CBS2.Name = "CBS2"
        Me.CBS2.ReadOnly = True
        Me.CBS2.Size = New System.Drawing.Size(78, 20)
        Me.CBS2.TabIndex = 33
        Me.CBS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTBD1
        '
        Me.lblTBD1.AutoSize = True
        Me.lblTBD1.Location = New System.Drawing.Point(566, 259)
        Me.lblTBD1.Name = "lblTBD1"
        Me.lblTBD1.TabIndex = 34
        Me.lblTBD1.Text = "Defects < 2µm"
        '
        'TBD1
        '
        Me.TBD1.BackColor = System.Drawing.Color.White
        Me.TBD1.Location = New System.Drawing.Point(696, 256)
        Me.TBD1.Name = "TBD1"
        Me.TBD1.ReadOnly = True
        Me.TBD1.Size = New System.Drawing.Size(56, 20)
        Me.TBD1.TabIndex = 35
        Me.TBD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBD1
        '
        Me.CBD1.Location = New System.Drawing.Point(762, 256)
        Me.CBD1.Name = "CBD1"
        Me.CBD1.ReadOnly = True
        Me.CBD1.Size = New System.Drawing.Size(78, 20)
        Me.CBD1.TabIndex = 36
        Me.CBD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTBD2
        '
        Me.lblTBD2.AutoSize = True
        Me.lblTBD2.Location = New System.Drawing.Point(566, 285)
        Me.lblTBD2.Name = "lblTBD2"
        Me.lblTBD2.TabIndex = 37
        Me.lblTBD2.Text = "Defects 2-5µm"
        '
        'TBD2
        '
        Me.TBD2.BackColor = System.Drawing.Color.White
        Me.TBD2.Location = New System.Drawing.Point(696, 282)
        Me.TBD2.Name = "TBD2"
        Me.TBD2.ReadOnly = True
        Me.TBD2.Size = New System.Drawing.Size(56, 20)
        Me.TBD2.TabIndex = 38
        Me.TBD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBD2
        '
        Me.CBD2.Location = New System.Drawing.Point(762, 282)
        Me.CBD2.Name = "CBD2"
        Me.CBD2.ReadOnly = True
        Me.CBD2.Size = New System.Drawing.Size(78, 20)
        Me.CBD2.TabIndex = 39
        Me.CBD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTBD3
        '
        Me.lblTBD3.AutoSize = True
        Me.lblTBD3.Location = New System.Drawing.Point(566, 311)
        Me.lblTBD3.Name = "lblTBD3"
        Me.lblTBD3.TabIndex = 40
        Me.lblTBD3.Text = "Defects > 5µm"
        '
        'TBD3
        '
        Me.TBD3.BackColor = System.Drawing.Color.White
        Me.TBD3.Location = New System.Drawing.Point(696, 308)
        Me.TBD3.Name = "TBD3"
        Me.TBD3.ReadOnly = True
        Me.TBD3.Size = New System.Drawing.Size(56, 20)
        Me.TBD3.TabIndex = 41
        Me.TBD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBD3
        '
        Me.CBD3.Location = New System.Drawing.Point(762, 308)
        Me.CBD3.Name = "CBD3"
        Me.CBD3.ReadOnly = True
        Me.CBD3.Size = New System.Drawing.Size(78, 20)
        Me.CBD3.TabIndex = 42
        Me.CBD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblZoneD
        '
        Me.lblZoneD.AutoSize = True
        Me.lblZoneD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoneD.Location = New System.Drawing.Point(510, 345)
        Me.lblZoneD.Name = "lblZoneD"
        Me.lblZoneD.TabIndex = 43
        Me.lblZoneD.Text = "Zone D"
        '
        'lblTDS1
        '
        Me.lblTDS1.AutoSize = True
        Me.lblTDS1.Location = New System.Drawing.Point(566, 345)
        Me.lblTDS1.Name = "lblTDS1"
        Me.lblTDS1.TabIndex = 44
        Me.lblTDS1.Text = "Scratches"
        '
        'TDS1
        '
        Me.TDS1.BackColor = System.Drawing.Color.White
        Me.TDS1.Location = New System.Drawing.Point(696, 342)
        Me.TDS1.Name = "TDS1"
        Me.TDS1.ReadOnly = True
        Me.TDS1.Size = New System.Drawing.Size(56, 20)
        Me.TDS1.TabIndex = 45
        Me.TDS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CDS1
        '
        Me.CDS1.Location = New System.Drawing.Point(762, 342)
        Me.CDS1.Name = "CDS1"
        Me.CDS1.ReadOnly = True
        Me.CDS1.Size = New System.Drawing.Size(78, 20)
        Me.CDS1.TabIndex = 46
        Me.CDS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTDD1
        '
        Me.lblTDD1.AutoSize = True
        Me.lblTDD1.Location = New System.Drawing.Point(566, 371)
        Me.lblTDD1.Name = "lblTDD1"
        Me.lblTDD1.TabIndex = 47
        Me.lblTDD1.Text = "Defects < 10µm"
        '
        'TDD1
        '
        Me.TDD1.BackColor = System.Drawing.Color.White
        Me.TDD1.Location = New System.Drawing.Point(696, 368)
        Me.TDD1.Name = "TDD1"
        Me.TDD1.ReadOnly = True
        Me.TDD1.Size = New System.Drawing.Size(56, 20)
        Me.TDD1.TabIndex = 48
        Me.TDD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CDD1
        '
        Me.CDD1.Location = New System.Drawing.Point(762, 368)
        Me.CDD1.Name = "CDD1"
        Me.CDD1.ReadOnly = True
        Me.CDD1.Size = New System.Drawing.Size(78, 20)
        Me.CDD1.TabIndex = 49
        Me.CDD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTDD2
        '
        Me.lblTDD2.AutoSize = True
        Me.lblTDD2.Location = New System.Drawing.Point(566, 397)
        Me.lblTDD2.Name = "lblTDD2"
        Me.lblTDD2.TabIndex = 50
        Me.lblTDD2.Text = "Defects ≥ 10µm"
        '
        'TDD2
        '
        Me.TDD2.BackColor = System.Drawing.Color.White
        Me.TDD2.Location = New System.Drawing.Point(696, 394)
        Me.TDD2.Name = "TDD2"
        Me.TDD2.ReadOnly = True
        Me.TDD2.Size = New System.Drawing.Size(56, 20)
        Me.TDD2.TabIndex = 51
        Me.TDD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CDD2
        '
        Me.CDD2.Location = New System.Drawing.Point(762, 394)
        Me.CDD2.Name = "CDD2"
        Me.CDD2.ReadOnly = True
        Me.CDD2.Size = New System.Drawing.Size(78, 20)
        Me.CDD2.TabIndex = 52
        Me.CDD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Threshold
        '
        Me.Threshold.Location = New System.Drawing.Point(510, 428)
        Me.Threshold.Name = "Threshold"
        Me.Threshold.Size = New System.Drawing.Size(330, 34)
        Me.Threshold.TabIndex = 53
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 532)
        Me.Controls.Add(Me.Threshold)
        Me.Controls.Add(Me.CDD2)
        Me.Controls.Add(Me.TDD2)
        Me.Controls.Add(Me.lblTDD2)
        Me.Controls.Add(Me.CDD1)
        Me.Controls.Add(Me.TDD1)
        Me.Controls.Add(Me.lblTDD1)
        Me.Controls.Add(Me.CDS1)
        Me.Controls.Add(Me.TDS1)
        Me.Controls.Add(Me.lblTDS1)
        Me.Controls.Add(Me.lblZoneD)
        Me.Controls.Add(Me.CBD3)
        Me.Controls.Add(Me.TBD3)
        Me.Controls.Add(Me.lblTBD3)
        Me.Controls.Add(Me.CBD2)
        Me.Controls.Add(Me.TBD2)
        Me.Controls.Add(Me.lblTBD2)
        Me.Controls.Add(Me.CBD1)
        Me.Controls.Add(Me.TBD1)
        Me.Controls.Add(Me.lblTBD1)
        Me.Controls.Add(Me.CBS2)
        Me.Controls.Add(Me.TBS2)
        Me.Controls.Add(Me.lblTBS2)
        Me.Controls.Add(Me.CBS1)
        Me.Controls.Add(Me.TBS1)
        Me.Controls.Add(Me.lblTBS1)
        Me.Controls.Add(Me.lblZoneB)
        Me.Controls.Add(Me.CAD2)
        Me.Controls.Add(Me.TAD2)
        Me.Controls.Add(Me.lblTAD2)
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.TAD1)
        Me.Controls.Add(Me.lblTAD1)
        Me.Controls.Add(Me.CAS2)
        Me.Controls.Add(Me.TAS2)
        Me.Controls.Add(Me.lblTAS2)
        Me.Controls.Add(Me.CAS1)
        Me.Controls.Add(Me.TAS1)
        Me.Controls.Add(Me.lblTAS1)
        Me.Controls.Add(Me.lblZoneA)
        Me.Controls.Add(Me.lblLimit)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.PF)
        Me.Controls.Add(Me.lbFName)
        Me.Controls.Add(Me.TTime)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.lblFileCaption)
        Me.Controls.Add(Me.lblTT)
        Me.Controls.Add(Me.lblTimeCaption)
        Me.Controls.Add(Me.lblAna)
        Me.Controls.Add(Me.lblOrg)
        Me.Controls.Add(Me.PictureBoxAna)
        Me.Controls.Add(Me.PictureBoxOrg)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form6"
        Me.Text = "Results"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOrg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOrg As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAna As System.Windows.Forms.PictureBox
    Friend WithEvents lblOrg As System.Windows.Forms.Label
    Friend WithEvents lblAna As System.Windows.Forms.Label
    Friend WithEvents lblTimeCaption As System.Windows.Forms.Label
    Friend WithEvents lblTT As System.Windows.Forms.Label
    Friend WithEvents lblFileCaption As System.Windows.Forms.Label
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents TTime As System.Windows.Forms.TextBox
    Friend WithEvents lbFName As System.Windows.Forms.Label
    Friend WithEvents PF As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblLimit As System.Windows.Forms.Label
    Friend WithEvents lblZoneA As System.Windows.Forms.Label
    Friend WithEvents lblTAS1 As System.Windows.Forms.Label
    Friend WithEvents TAS1 As System.Windows.Forms.TextBox
    Friend WithEvents CAS1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTAS2 As System.Windows.Forms.Label
    Friend WithEvents TAS2 As System.Windows.Forms.TextBox
    Friend WithEvents CAS2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTAD1 As System.Windows.Forms.Label
    Friend WithEvents TAD1 As System.Windows.Forms.TextBox
    Friend WithEvents CAD1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTAD2 As System.Windows.Forms.Label
    Friend WithEvents TAD2 As System.Windows.Forms.TextBox
    Friend WithEvents CAD2 As System.Windows.Forms.TextBox
    Friend WithEvents lblZoneB As System.Windows.Forms.Label
    Friend WithEvents lblTBS1 As System.Windows.Forms.Label
    Friend WithEvents TBS1 As System.Windows.Forms.TextBox
    Friend WithEvents CBS1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTBS2 As System.Windows.Forms.Label
    Friend WithEvents TBS2 As System.Windows.Forms.TextBox
    Friend WithEvents CBS2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTBD1 As System.Windows.Forms.Label
    Friend WithEvents TBD1 As System.Windows.Forms.TextBox
    Friend WithEvents CBD1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTBD2 As System.Windows.Forms.Label
    Friend WithEvents TBD2 As System.Windows.Forms.TextBox
    Friend WithEvents CBD2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTBD3 As System.Windows.Forms.Label
    Friend WithEvents TBD3 As System.Windows.Forms.TextBox
    Friend WithEvents CBD3 As System.Windows.Forms.TextBox
    Friend WithEvents lblZoneD As System.Windows.Forms.Label
    Friend WithEvents lblTDS1 As System.Windows.Forms.Label
    Friend WithEvents TDS1 As System.Windows.Forms.TextBox
    Friend WithEvents CDS1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTDD1 As System.Windows.Forms.Label
    Friend WithEvents TDD1 As System.Windows.Forms.TextBox
    Friend WithEvents CDD1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTDD2 As System.Windows.Forms.Label
    Friend WithEvents TDD2 As System.Windows.Forms.TextBox
    Friend WithEvents CDD2 As System.Windows.Forms.TextBox
    Friend WithEvents Threshold As System.Windows.Forms.Label
End Class
