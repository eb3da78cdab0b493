''' <summary>
''' Lets the user view and edit a set of note fields held in shared GLB variables, each paired with
''' a checkbox that decides whether its value is kept for later sessions. Load copies the GLB
''' strings and flags into the text boxes and checkboxes, and shifts the layout left on narrow
''' screens. FormClosing copies everything back to GLB and writes the flags and checked values to
''' the registry through SaveSetting. The form exchanges these values with the rest of the program
''' only through GLB, and its edits reach GLB only when it closes. The clear button and the GotFocus
''' handlers act only on the controls.
''' </summary>
Public Class frmNotes

    Private Sub frmNotes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The filename is copied back to GLB but, unlike the other fields, is never written with
        ' SaveSetting, so it lasts only for the running session.
        GLB.strFilename = txtFilename.Text

        GLB.strCompany = txtCompany.Text
        GLB.strLocation = txtLocation.Text
        GLB.strJobID = txtJobID.Text
        GLB.strOperator = txtOperator.Text
        GLB.strRackID = txtRackID.Text

        GLB.strCableID = txtCableID.Text
        GLB.strConnectorID = txtConnectorID.Text
        GLB.strFiberID = txtFiberID.Text
        GLB.strComments = txtComments.Text

        ' Convert.ToInt32 turns a checkbox state into 1 for checked and 0 for unchecked, the
        ' integer form the GLB flags use and that Load converts back.
        GLB.bCompany = Convert.ToInt32(chCompany.Checked)
        GLB.bLocation = Convert.ToInt32(chLocation.Checked)
        GLB.bJobID = Convert.ToInt32(chJobID.Checked)
        GLB.bOperator = Convert.ToInt32(chOperator.Checked)
        GLB.bRackID = Convert.ToInt32(chRackID.Checked)
        GLB.bCableID = Convert.ToInt32(chCableID.Checked)
        GLB.bConnectorID = Convert.ToInt32(chConnectorID.Checked)
        GLB.bFiberID = Convert.ToInt32(chFiberID.Checked)
        GLB.bComments = Convert.ToInt32(chComments.Checked)

        ' SaveSetting stores each value under the LVIC application name and PARAS section of the
        ' current user's Visual Basic program settings in the registry; the flags are written as
        ' the strings "1" or "0".
        SaveSetting("LVIC", "PARAS", "bCompany", CStr(GLB.bCompany))
        SaveSetting("LVIC", "PARAS", "bLocation", CStr(GLB.bLocation))
        SaveSetting("LVIC", "PARAS", "bJobID", CStr(GLB.bJobID))
        SaveSetting("LVIC", "PARAS", "bOperator", CStr(GLB.bOperator))
        SaveSetting("LVIC", "PARAS", "bRackID", CStr(GLB.bRackID))
        SaveSetting("LVIC", "PARAS", "bCableID", CStr(GLB.bCableID))
        SaveSetting("LVIC", "PARAS", "bConnectorID", CStr(GLB.bConnectorID))
        SaveSetting("LVIC", "PARAS", "bFiberID", CStr(GLB.bFiberID))
        SaveSetting("LVIC", "PARAS", "bCommments", CStr(GLB.bComments))

        ' An unchecked field has an empty string stored in place of its text, so a later read of
        ' that key yields nothing, even though GLB still holds the typed value for this session.
        If chCompany.Checked Then
            SaveSetting("LVIC", "PARAS", "Company", GLB.strCompany)
        Else
            SaveSetting("LVIC", "PARAS", "Company", "")
        End If

        If chLocation.Checked Then
            SaveSetting("LVIC", "PARAS", "Location", GLB.strLocation)
        Else
            SaveSetting("LVIC", "PARAS", "Location", "")
        End If

        If chJobID.Checked Then
            SaveSetting("LVIC", "PARAS", "JobID", GLB.strJobID)
        Else
            SaveSetting("LVIC", "PARAS", "JobID", "")
        End If

        If chOperator.Checked Then
            SaveSetting("LVIC", "PARAS", "Operator", GLB.strOperator)
        Else
            SaveSetting("LVIC", "PARAS", "Operator", "")
        End If

        If chRackID.Checked Then
            SaveSetting("LVIC", "PARAS", "RackID", GLB.strRackID)
        Else
            SaveSetting("LVIC", "PARAS", "RackID", "")
        End If

        If chCableID.Checked Then
            SaveSetting("LVIC", "PARAS", "CableID", GLB.strCableID)
        Else
            SaveSetting("LVIC", "PARAS", "CableID", "")
        End If

        If chConnectorID.Checked Then
            SaveSetting("LVIC", "PARAS", "connectorID", GLB.strConnectorID)
        Else
            SaveSetting("LVIC", "PARAS", "connectorID", "")
        End If

        If chFiberID.Checked Then
            SaveSetting("LVIC", "PARAS", "FiberID", GLB.strFiberID)
        Else
            SaveSetting("LVIC", "PARAS", "FiberID", "")
        End If

        If chComments.Checked Then
            SaveSetting("LVIC", "PARAS", "Comments", GLB.strComments)
        Else
            SaveSetting("LVIC", "PARAS", "Comments", "")
        End If

    End Sub

    ''' <summary>
    ''' Returns how many pixels the form's controls are moved left: 48 when GLB reports an
    ''' 800-pixel-wide screen, otherwise 0. IIf returns Object, hence the CInt.
    ''' </summary>
    Public Function GetNotesOffsetX() As Integer
        Return CInt(IIf(GLB.IsScreenWidth800(), 48, 0))
    End Function

    Private Sub frmNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label4.Select()

        txtFilename.Text = GLB.strFilename

        txtCompany.Text = GLB.strCompany
        txtLocation.Text = GLB.strLocation
        txtJobID.Text = GLB.strJobID
        txtOperator.Text = GLB.strOperator
        txtRackID.Text = GLB.strRackID

        txtCableID.Text = GLB.strCableID
        txtConnectorID.Text = GLB.strConnectorID
        txtFiberID.Text = GLB.strFiberID
        txtComments.Text = GLB.strComments

        ' Convert.ToBoolean maps 0 to False and any other integer to True, so a flag stored as 1
        ' checks its box.
        chCompany.Checked = Convert.ToBoolean(GLB.bCompany)
        chLocation.Checked = Convert.ToBoolean(GLB.bLocation)
        chJobID.Checked = Convert.ToBoolean(GLB.bJobID)
        chOperator.Checked = Convert.ToBoolean(GLB.bOperator)
        chRackID.Checked = Convert.ToBoolean(GLB.bRackID)
        chCableID.Checked = Convert.ToBoolean(GLB.bCableID)
        chConnectorID.Checked = Convert.ToBoolean(GLB.bConnectorID)
        chFiberID.Checked = Convert.ToBoolean(GLB.bFiberID)
        chComments.Checked = Convert.ToBoolean(GLB.bComments)

        ' The offset is subtracted from fixed design positions: on an 800-wide screen
        ' NotesPanel.Left becomes 50 - 48 = 2, Label1 56, txtFilename 146 and btnDelNote 697;
        ' otherwise they stay at 50, 104, 194 and 745.
        Dim offset As Integer = -GetNotesOffsetX()
        NotesPanel.Left = 50 + offset
        ' Must follow the NotesPanel move, because Right is computed from the panel's new Left
        ' plus its width, which keeps the checkbox panel flush against it.
        CheckboxPanel.Left = NotesPanel.Right
        Label1.Left = 104 + offset
        txtFilename.Left = 194 + offset

        btnDelNote.Left = 745 + offset
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets a typed entry replace the old value at once; each
    ''' text box below repeats this pattern.
    ''' </summary>
    Private Sub txtCableID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCableID.GotFocus
        txtCableID.SelectionStart = 0
        txtCableID.SelectionLength = txtCableID.Text.Length
    End Sub

    Private Sub txtComments_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComments.GotFocus
        txtComments.SelectionStart = 0
        txtComments.SelectionLength = txtComments.Text.Length
    End Sub

    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        txtCompany.SelectionStart = 0
        txtCompany.SelectionLength = txtCompany.Text.Length
    End Sub

    Private Sub txtConnectorID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConnectorID.GotFocus
        txtConnectorID.SelectionStart = 0
        txtConnectorID.SelectionLength = txtConnectorID.Text.Length
    End Sub

    Private Sub txtFiberID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiberID.GotFocus
        txtFiberID.SelectionStart = 0
        txtFiberID.SelectionLength = txtFiberID.Text.Length
    End Sub

    Private Sub txtJobID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobID.GotFocus
        txtJobID.SelectionStart = 0
        txtJobID.SelectionLength = txtJobID.Text.Length
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        txtLocation.SelectionStart = 0
        txtLocation.SelectionLength = txtLocation.Text.Length
    End Sub

    Private Sub txtOperator_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOperator.GotFocus
        txtOperator.SelectionStart = 0
        txtOperator.SelectionLength = txtOperator.Text.Length
    End Sub

    Private Sub txtRackID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRackID.GotFocus
        txtRackID.SelectionStart = 0
        txtRackID.SelectionLength = txtRackID.Text.Length
    End Sub

    ''' <summary>
    ''' Clears the nine note text boxes but leaves the filename and the checkboxes as they are; GLB
    ''' and the registry take the blank values only when the form closes.
    ''' </summary>
    Private Sub btnDelNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelNote.Click

        txtCompany.Text = ""
        txtLocation.Text = ""
        txtJobID.Text = ""
        txtOperator.Text = ""
        txtRackID.Text = ""
        txtCableID.Text = ""
        txtConnectorID.Text = ""
        txtFiberID.Text = ""
        txtComments.Text = ""

    End Sub

    ''' <summary>
    ''' The four mouse handlers swap the button's background image: pressed on MouseDown, hover on
    ''' MouseEnter and on MouseUp since the pointer is still over the button, and the plain image on
    ''' MouseLeave.
    ''' </summary>
    Private Sub btnDelNote_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDelNote.MouseDown
        btnDelNote.BackgroundImage = My.Resources.Resources.small_red_button_Down
    End Sub

    Private Sub btnDelNote_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelNote.MouseEnter
        btnDelNote.BackgroundImage = My.Resources.Resources.small_red_button_Hover
    End Sub

    Private Sub btnDelNote_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelNote.MouseLeave
        btnDelNote.BackgroundImage = My.Resources.Resources.small_red_button
    End Sub

    Private Sub btnDelNote_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDelNote.MouseUp
        btnDelNote.BackgroundImage = My.Resources.Resources.small_red_button_Hover
    End Sub

    Private Sub txtFilename_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilename.GotFocus
        txtFilename.SelectionStart = 0
        txtFilename.SelectionLength = txtFilename.Text.Length
    End Sub

End Class
