<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotes))
        Me.NotesPanel = New System.Windows.Forms.TableLayoutPanel
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.txtFiberID = New System.Windows.Forms.TextBox
        Me.txtConnectorID = New System.Windows.Forms.TextBox
        Me.txtCableID = New System.Windows.Forms.TextBox
        Me.txtRackID = New System.Windows.Forms.TextBox
        Me.txtOperator = New System.Windows.Forms.TextBox
        Me.txtJobID = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.btnDelNote = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFilename = New System.Windows.Forms.TextBox
        Me.chCompany = New System.Windows.Forms.CheckBox
        Me.chLocation = New System.Windows.Forms.CheckBox
        Me.chJobID = New System.Windows.Forms.CheckBox
        Me.chOperator = New System.Windows.Forms.CheckBox
        Me.chRackID = New System.Windows.Forms.CheckBox
        Me.chCableID = New System.Windows.Forms.CheckBox
        Me.chConnectorID = New System.Windows.Forms.CheckBox
        Me.chFiberID = New System.Windows.Forms.CheckBox
        Me.chComments = New System.Windows.Forms.CheckBox
        Me.CheckboxPanel = New System.Windows.Forms.TableLayoutPanel
        Me.NotesPanel.SuspendLayout()
        Me.CheckboxPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotesPanel
        '
        Me.NotesPanel.BackColor = System.Drawing.Color.White
        Me.NotesPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.NotesPanel.ColumnCount = 2
        Me.NotesPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.16693!))
        Me.NotesPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 81.83307!))
        Me.NotesPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.NotesPanel.Controls.Add(Me.txtComments, 1, 8)
        Me.NotesPanel.Controls.Add(Me.txtFiberID, 1, 7)
        Me.NotesPanel.Controls.Add(Me.txtConnectorID, 1, 6)
        Me.NotesPanel.Controls.Add(Me.txtCableID, 1, 5)
        Me.NotesPanel.Controls.Add(Me.txtRackID, 1, 4)
        Me.NotesPanel.Controls.Add(Me.txtOperator, 1, 3)
        Me.NotesPanel.Controls.Add(Me.txtJobID, 1, 2)
        Me.NotesPanel.Controls.Add(Me.txtLocation, 1, 1)
        Me.NotesPanel.Controls.Add(Me.Label15, 0, 8)
        Me.NotesPanel.Controls.Add(Me.Label14, 0, 6)
        Me.NotesPanel.Controls.Add(Me.Label13, 0, 5)
        Me.NotesPanel.Controls.Add(Me.Label12, 0, 3)
        Me.NotesPanel.Controls.Add(Me.Label11, 0, 4)
        Me.NotesPanel.Controls.Add(Me.Label10, 0, 2)
        Me.NotesPanel.Controls.Add(Me.Label9, 0, 1)
        Me.NotesPanel.Controls.Add(Me.Label8, 0, 7)
        Me.NotesPanel.Controls.Add(Me.Label4, 0, 0)
        Me.NotesPanel.Controls.Add(Me.txtCompany, 1, 0)
        Me.NotesPanel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NotesPanel.Location = New System.Drawing.Point(50, 50)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.RowCount = 9
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.NotesPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.NotesPanel.Size = New System.Drawing.Size(764, 350)
        Me.NotesPanel.TabIndex = 50
        '
        'txtComments
        '
        Me.txtComments.BackColor = System.Drawing.Color.White
        Me.txtComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtComments.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.ForeColor = System.Drawing.Color.Black
        Me.txtComments.Location = New System.Drawing.Point(143, 212)
        Me.txtComments.MaxLength = 700
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(617, 134)
        Me.txtComments.TabIndex = 26
        '
        'txtFiberID
        '
        Me.txtFiberID.BackColor = System.Drawing.Color.White
        Me.txtFiberID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFiberID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiberID.ForeColor = System.Drawing.Color.Black
        Me.txtFiberID.Location = New System.Drawing.Point(143, 186)
        Me.txtFiberID.MaxLength = 90
        Me.txtFiberID.Name = "txtFiberID"
        Me.txtFiberID.Size = New System.Drawing.Size(617, 18)
        Me.txtFiberID.TabIndex = 25
        '
        'txtConnectorID
        '
        Me.txtConnectorID.BackColor = System.Drawing.Color.White
        Me.txtConnectorID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConnectorID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnectorID.ForeColor = System.Drawing.Color.Black
        Me.txtConnectorID.Location = New System.Drawing.Point(143, 160)
        Me.txtConnectorID.MaxLength = 90
        Me.txtConnectorID.Name = "txtConnectorID"
        Me.txtConnectorID.Size = New System.Drawing.Size(617, 18)
        Me.txtConnectorID.TabIndex = 24
        '
        'txtCableID
        '
        Me.txtCableID.BackColor = System.Drawing.Color.White
        Me.txtCableID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCableID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCableID.ForeColor = System.Drawing.Color.Black
        Me.txtCableID.Location = New System.Drawing.Point(143, 134)
        Me.txtCableID.MaxLength = 90
        Me.txtCableID.Name = "txtCableID"
        Me.txtCableID.Size = New System.Drawing.Size(617, 18)
        Me.txtCableID.TabIndex = 23
        '
        'txtRackID
        '
        Me.txtRackID.BackColor = System.Drawing.Color.White
        Me.txtRackID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRackID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRackID.ForeColor = System.Drawing.Color.Black
        Me.txtRackID.Location = New System.Drawing.Point(143, 108)
        Me.txtRackID.MaxLength = 90
        Me.txtRackID.Name = "txtRackID"
        Me.txtRackID.Size = New System.Drawing.Size(617, 18)
        Me.txtRackID.TabIndex = 22
        '
        'txtOperator
        '
        Me.txtOperator.BackColor = System.Drawing.Color.White
        Me.txtOperator.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOperator.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperator.ForeColor = System.Drawing.Color.Black
        Me.txtOperator.Location = New System.Drawing.Point(143, 82)
        Me.txtOperator.MaxLength = 90
        Me.txtOperator.Name = "txtOperator"
        Me.txtOperator.Size = New System.Drawing.Size(617, 18)
        Me.txtOperator.TabIndex = 21
        '
        'txtJobID
        '
        Me.txtJobID.BackColor = System.Drawing.Color.White
        Me.txtJobID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJobID.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobID.ForeColor = System.Drawing.Color.Black
        Me.txtJobID.Location = New System.Drawing.Point(143, 56)
        Me.txtJobID.MaxLength = 90
        Me.txtJobID.Name = "txtJobID"
        Me.txtJobID.Size = New System.Drawing.Size(617, 18)
        Me.txtJobID.TabIndex = 20
        '
        'txtLocation
        '
        Me.txtLocation.BackColor = System.Drawing.Color.White
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLocation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.ForeColor = System.Drawing.Color.Black
        Me.txtLocation.Location = New System.Drawing.Point(143, 30)
        Me.txtLocation.MaxLength = 90
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(617, 18)
        Me.txtLocation.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(4, 209)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 16)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Comments:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(4, 157)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 16)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Connector ID:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(4, 131)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 16)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Cable ID:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(4, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Operator:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(4, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 16)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Rack ID:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(4, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Job ID:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(4, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Location:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(4, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Fiber ID:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(4, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Company:"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.ForeColor = System.Drawing.Color.Black
        Me.txtCompany.Location = New System.Drawing.Point(143, 4)
        Me.txtCompany.MaxLength = 90
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(617, 18)
        Me.txtCompany.TabIndex = 18
        '
        'btnDelNote
        '
        Me.btnDelNote.BackColor = System.Drawing.Color.Transparent
        Me.btnDelNote.BackgroundImage = My.Resources.Resources.small_red_button
        Me.btnDelNote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelNote.FlatAppearance.BorderSize = 0
        Me.btnDelNote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDelNote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDelNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelNote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelNote.ForeColor = System.Drawing.Color.White
        Me.btnDelNote.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelNote.Location = New System.Drawing.Point(745, 415)
        Me.btnDelNote.Name = "btnDelNote"
        Me.btnDelNote.Size = New System.Drawing.Size(100, 40)
        Me.btnDelNote.TabIndex = 51
        Me.btnDelNote.Text = "Delete All"
        Me.btnDelNote.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(104, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 19)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Filename:"
        '
        'txtFilename
        '
        Me.txtFilename.BackColor = System.Drawing.Color.White
        Me.txtFilename.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFilename.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilename.ForeColor = System.Drawing.Color.Black
        Me.txtFilename.Location = New System.Drawing.Point(194, 12)
        Me.txtFilename.MaxLength = 90
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(620, 19)
        Me.txtFilename.TabIndex = 53
        '
        'chCompany
        '
        Me.chCompany.Location = New System.Drawing.Point(4, 4)
        Me.chCompany.Name = "chCompany"
        Me.chCompany.Size = New System.Drawing.Size(20, 19)
        Me.chCompany.TabIndex = 54
        Me.chCompany.UseVisualStyleBackColor = True
        '
        'chLocation
        '
        Me.chLocation.Location = New System.Drawing.Point(4, 30)
        Me.chLocation.Name = "chLocation"
        Me.chLocation.Size = New System.Drawing.Size(15, 19)
        Me.chLocation.TabIndex = 55
        Me.chLocation.UseVisualStyleBackColor = True
        '
        'chJobID
        '
        Me.chJobID.Location = New System.Drawing.Point(4, 56)
        Me.chJobID.Name = "chJobID"
        Me.chJobID.Size = New System.Drawing.Size(15, 19)
        Me.chJobID.TabIndex = 56
        Me.chJobID.UseVisualStyleBackColor = True
        '
        'chOperator
        '
        Me.chOperator.Location = New System.Drawing.Point(4, 82)
        Me.chOperator.Name = "chOperator"
        Me.chOperator.Size = New System.Drawing.Size(15, 19)
        Me.chOperator.TabIndex = 57
        Me.chOperator.UseVisualStyleBackColor = True
        '
        'chRackID
        '
        Me.chRackID.Location = New System.Drawing.Point(4, 108)
        Me.chRackID.Name = "chRackID"
        Me.chRackID.Size = New System.Drawing.Size(15, 19)
        Me.chRackID.TabIndex = 58
        Me.chRackID.UseVisualStyleBackColor = True
        '
        'chCableID
        '
        Me.chCableID.Location = New System.Drawing.Point(4, 134)
        Me.chCableID.Name = "chCableID"
        Me.chCableID.Size = New System.Drawing.Size(15, 19)
        Me.chCableID.TabIndex = 59
        Me.chCableID.UseVisualStyleBackColor = True
        '
        'chConnectorID
        '
        Me.chConnectorID.Location = New System.Drawing.Point(4, 160)
        Me.chConnectorID.Name = "chConnectorID"
        Me.chConnectorID.Size = New System.Drawing.Size(15, 19)
        Me.chConnectorID.TabIndex = 60
        Me.chConnectorID.UseVisualStyleBackColor = True
        '
        'chFiberID
        '
        Me.chFiberID.Location = New System.Drawing.Point(4, 186)
        Me.chFiberID.Name = "chFiberID"
        Me.chFiberID.Size = New System.Drawing.Size(15, 19)
        Me.chFiberID.TabIndex = 61
        Me.chFiberID.UseVisualStyleBackColor = True
        '
        'chComments
        '
        Me.chComments.Location = New System.Drawing.Point(4, 212)
        Me.chComments.Name = "chComments"
        Me.chComments.Size = New System.Drawing.Size(15, 20)
        Me.chComments.TabIndex = 62
        Me.chComments.UseVisualStyleBackColor = True
        '
        'CheckboxPanel
        '
        Me.CheckboxPanel.BackColor = System.Drawing.Color.White
        Me.CheckboxPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.CheckboxPanel.ColumnCount = 1
        Me.CheckboxPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CheckboxPanel.Controls.Add(Me.chCompany, 0, 0)
        Me.CheckboxPanel.Controls.Add(Me.chComments, 0, 8)
        Me.CheckboxPanel.Controls.Add(Me.chLocation, 0, 1)
        Me.CheckboxPanel.Controls.Add(Me.chFiberID, 0, 7)
        Me.CheckboxPanel.Controls.Add(Me.chJobID, 0, 2)
        Me.CheckboxPanel.Controls.Add(Me.chConnectorID, 0, 6)
        Me.CheckboxPanel.Controls.Add(Me.chOperator, 0, 3)
        Me.CheckboxPanel.Controls.Add(Me.chCableID, 0, 5)
        Me.CheckboxPanel.Controls.Add(Me.chRackID, 0, 4)
        Me.CheckboxPanel.Location = New System.Drawing.Point(813, 50)
        Me.CheckboxPanel.Name = "CheckboxPanel"
        Me.CheckboxPanel.RowCount = 9
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.CheckboxPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.CheckboxPanel.Size = New System.Drawing.Size(30, 350)
        Me.CheckboxPanel.TabIndex = 63
        '
        'frmNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(904, 462)
        Me.Controls.Add(Me.CheckboxPanel)
        Me.Controls.Add(Me.txtFilename)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDelNote)
        Me.Controls.Add(Me.NotesPanel)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNotes"
        Me.Text = "Notes"
        Me.NotesPanel.ResumeLayout(False)
        Me.NotesPanel.PerformLayout()
        Me.CheckboxPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotesPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents txtFiberID As System.Windows.Forms.TextBox
    Friend WithEvents txtConnectorID As System.Windows.Forms.TextBox
    Friend WithEvents txtCableID As System.Windows.Forms.TextBox
    Friend WithEvents txtRackID As System.Windows.Forms.TextBox
    Friend WithEvents txtOperator As System.Windows.Forms.TextBox
    Friend WithEvents txtJobID As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnDelNote As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents chCompany As System.Windows.Forms.CheckBox
    Friend WithEvents chLocation As System.Windows.Forms.CheckBox
    Friend WithEvents chJobID As System.Windows.Forms.CheckBox
    Friend WithEvents chOperator As System.Windows.Forms.CheckBox
    Friend WithEvents chRackID As System.Windows.Forms.CheckBox
    Friend WithEvents chCableID As System.Windows.Forms.CheckBox
    Friend WithEvents chConnectorID As System.Windows.Forms.CheckBox
    Friend WithEvents chFiberID As System.Windows.Forms.CheckBox
    Friend WithEvents chComments As System.Windows.Forms.CheckBox
    Friend WithEvents CheckboxPanel As System.Windows.Forms.TableLayoutPanel
End Class
