Imports System.Reflection

''' <summary>
''' Runs the program as a user does: starts Main the way My.Application does, with the probe
''' stand-in showing chosen sample frames and the images in a folder of the test's own; presses
''' buttons and keys; answers message boxes.
''' </summary>
Public Module Harness
    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Public ReadOnly Shown As New List(Of String)
    Private reply As String = "OK"
    Private answering As Timer
    ''' <summary>The program's globals as a fresh start has them, taken before the first start.</summary>
    Private ReadOnly fresh As Dictionary(Of FieldInfo, Object) = GetType(Main).Assembly.GetType("ZALDAVO.GLB").GetFields(BindingFlags.Public Or BindingFlags.Static).Where(Function(f) Not f.IsLiteral).ToDictionary(Function(f) f, Function(f) Copy(f.GetValue(Nothing)))

    Private Function Copy(ByVal value As Object) As Object
        Return If(TypeOf value Is Array, CType(value, Array).Clone(), value)
    End Function

    ''' <summary>From now on message boxes are answered with the button captioned so (else the first).</summary>
    Public Sub Answer(ByVal caption As String)
        reply = caption
    End Sub

    Private folderDialog As FolderBrowserDialog
    Private folderChoice As String

    ''' <summary>The next time dialog asks for a folder, folder is chosen.</summary>
    Public Sub ChooseFolder(ByVal dialog As FolderBrowserDialog, ByVal folder As String)
        folderDialog = dialog
        folderChoice = folder
    End Sub

    Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each asking In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "DialogForm" And folderDialog IsNot Nothing).ToArray()
            GetType(FolderBrowserDialog).GetField("selectedPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(folderDialog, folderChoice)
            folderDialog = Nothing
            asking.DialogResult = DialogResult.OK
        Next
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
            Shown.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            Dim buttons = box.Controls.OfType(Of Button)()
            If buttons.Any(Function(b) b.Text = reply) Then buttons.First(Function(b) b.Text = reply).PerformClick() Else buttons.First().PerformClick()
        Next
    End Sub

    Public ReadOnly Property SampleFrames As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ProbeFrames")
        End Get
    End Property

    ''' <summary>The Documents folder, where the program finds the summary templates.</summary>
    Public ReadOnly Property Documents As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End Get
    End Property

    ''' <summary>A new empty folder.</summary>
    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "zaldavo-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A probe folder showing the sample frames named.</summary>
    Public Function ProbeShowing(ParamArray frames As String()) As String
        Dim folder = NewFolder()
        For Each frame In frames
            File.Copy(Path.Combine(SampleFrames, frame), Path.Combine(folder, frame))
        Next
        Return folder
    End Function

    ''' <summary>
    ''' Starts the program afresh (first-start settings, but images in a new folder) with the probe
    ''' showing probeFolder, and returns its main window.
    ''' </summary>
    Public Function Start(ByVal probeFolder As String, Optional ByVal keepSettings As Boolean = False) As Main
        If Not keepSettings Then
            Try
                DeleteSetting("LVIC")
            Catch ex As ArgumentException
            End Try
            SaveSetting("LVIC", "PARAS", "filePath", NewFolder())
        End If
        Environment.SetEnvironmentVariable("PROBE_FRAMES", probeFolder)
        For Each template In {"Template.txt", "Template.xls"}
            If Not File.Exists(Path.Combine(Documents, template)) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, template), Path.Combine(Documents, template))
        Next
        For Each initial In fresh
            initial.Key.SetValue(Nothing, Copy(initial.Value))
        Next
        Shown.Clear()
        reply = "OK"
        If answering Is Nothing Then
            answering = New Timer With {.Interval = 50}
            AddHandler answering.Tick, AddressOf AnswerBoxes
            answering.Start()
        End If
        Dim window = Global.ZALDAVO.My.MyProject.Forms.Main
        window.Show()
        Pump(300)
        Return window
    End Function

    ''' <summary>Closes every window of the program, as the user does before the next start.</summary>
    Public Sub Finish()
        For Each window In Application.OpenForms.Cast(Of Form)().Reverse().ToArray()
            window.Close()
            window.Dispose()
        Next
        Pump(100)
    End Sub

    ''' <summary>Lets the program run (timers, painting) for a while.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    ''' <summary>Clicks a control, as a user does, whether or not its group is on show.</summary>
    Public Sub Press(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
        Pump(50)
    End Sub

    ''' <summary>
    ''' Clicks a control on show, as a user does with the mouse: the control itself must be what
    ''' lies under the mouse at its middle, not hidden nor covered by another, and enabled.
    ''' </summary>
    Public Sub ClickOnShow(ByVal target As Control)
        Dim window = target.FindForm()
        Dim middle = target.PointToScreen(New Point(target.Width \ 2, target.Height \ 2))
        Dim under As Control = window
        Do
            Dim child = under.GetChildAtPoint(under.PointToClient(middle), GetChildAtPointSkip.Invisible)
            If child Is Nothing Then Exit Do
            under = child
        Loop
        Assert.True(window.Visible)
        Assert.Same(target, under)
        Assert.True(target.Enabled)
        Press(target)
    End Sub

    ''' <summary>Sends the target a mouse event (OnMouseDown, OnMouseMove, OnMouseUp) at (x, y).</summary>
    Public Sub Mouse(ByVal target As Control, ByVal handler As String, Optional ByVal x As Integer = 1, Optional ByVal y As Integer = 1)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>Holds the mouse button down on a control for a while.</summary>
    Public Sub Hold(ByVal target As Control, ByVal milliseconds As Integer)
        Mouse(target, "OnMouseDown")
        Pump(milliseconds)
        Mouse(target, "OnMouseUp")
    End Sub

    ''' <summary>Presses the mouse button on a control, moves to (x, y) and lets go there.</summary>
    Public Sub Drag(ByVal target As Control, ByVal x As Integer, ByVal y As Integer)
        For Each handler In {"OnMouseDown", "OnMouseMove", "OnMouseUp"}
            Mouse(target, handler, x, y)
        Next
    End Sub

    ''' <summary>Presses a key on a window with KeyPreview.</summary>
    Public Sub Key(ByVal window As Form, ByVal pressed As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, {New KeyEventArgs(pressed)})
        Pump(50)
    End Sub

    ''' <summary>A private field of the main window, such as Zsize.</summary>
    Public Function Field(ByVal window As Main, ByVal name As String) As Object
        Return GetType(Main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(window)
    End Function
End Module

''' <summary>A test of the program: each closes the program's windows when done.</summary>
Public MustInherit Class ProgramTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub

    ''' <summary>The results window.</summary>
    Protected ReadOnly Property Results As Form6
        Get
            Return Global.ZALDAVO.My.MyProject.Forms.Form6
        End Get
    End Property
End Class

''' <summary>Frames made by the tests themselves from the sample frames.</summary>
Public Module Frames
    ''' <summary>Writes a frame of one grey level into folder.</summary>
    Public Sub Plain(ByVal folder As String, ByVal grey As Integer)
        Using frame As New Bitmap(640, 480)
            Using g = Graphics.FromImage(frame)
                g.Clear(Color.FromArgb(grey, grey, grey))
            End Using
            frame.Save(Path.Combine(folder, "plain.png"), Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>Writes the clean sample frame with a dark dot of the given diameter at (x, y).</summary>
    Public Sub CleanWithDot(ByVal folder As String, ByVal x As Integer, ByVal y As Integer, ByVal diameter As Integer)
        Using frame As New Bitmap(Path.Combine(SampleFrames, "01_clean.png"))
            Using g = Graphics.FromImage(frame)
                g.FillEllipse(Brushes.Black, x - diameter \ 2, y - diameter \ 2, diameter, diameter)
            End Using
            frame.Save(Path.Combine(folder, "dot.png"), Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>Writes the clean sample frame with a 2 px line of one grey level from (x1, y1) to (x2, y2).</summary>
    Public Sub CleanWithLine(ByVal folder As String, ByVal grey As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Using frame As New Bitmap(Path.Combine(SampleFrames, "01_clean.png"))
            Using g = Graphics.FromImage(frame), line As New Pen(Color.FromArgb(grey, grey, grey), 2)
                g.DrawLine(line, x1, y1, x2, y2)
            End Using
            frame.Save(Path.Combine(folder, "line.png"), Imaging.ImageFormat.Png)
        End Using
    End Sub
End Module
