' Stand-in for the probe's capture control AxVIDEOCAPLib.AxVideoCap, an ActiveX video device that
' cannot be hosted off Windows. It shows as live video the image files of a folder, one after the
' other: the folder that the environment variable PROBE_FRAMES names, else the sample frames
' shipped beside the program (ProbeFrames, from stubs/frames). The folder stands for the probe:
' while it exists one device is attached, named after PROBE_NAME (default "USB 2861 Device"), and
' DeviceChange is raised when it appears or disappears. Brightness, contrast, frame rate, the
' licence key and the date display are kept and not applied.
Imports System.ComponentModel
Imports System.IO

Namespace Global.AxVIDEOCAPLib

    Public Class AxVideoCap
        Inherits Control
        Implements ISupportInitialize

        Public Event ClickEvent(ByVal sender As Object, ByVal e As EventArgs)
        Public Event MouseMoveEvent(ByVal sender As Object, ByVal e As _DVideoCapEvents_MouseMoveEvent)
        Public Event DeviceChange(ByVal sender As Object, ByVal e As EventArgs)

        Private ReadOnly folder As String
        Private ReadOnly frameTimer As New Timer With {.Interval = 1000}
        Private ReadOnly plugTimer As New Timer With {.Interval = 500}
        Private frames As New List(Of Bitmap)
        Private current As Integer
        Private running As Boolean
        Private attached As Boolean
        Private videoSize As Size

        ''' <summary>
        ''' Only kept here and never read. On a real AxHost, OcxState carries the ActiveX control's
        ''' saved designer settings into the control when it is created.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property VideoFormat As Integer = 4
        Public Property Device As Integer
        Public Property FrameRate As Integer = 30
        Public Property LicenseKey As String
        Public Property ShowDateTime As Boolean
        Public ReadOnly Property Brightness As New VideoProperty(0, 255, 128)
        Public ReadOnly Property Contrast As New VideoProperty(0, 100, 50)

        Public Sub New()
            folder = Environment.GetEnvironmentVariable("PROBE_FRAMES")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ProbeFrames")
            attached = Directory.Exists(folder)
            BackColor = Color.Black
            DoubleBuffered = True
            AddHandler frameTimer.Tick, AddressOf NextFrame
            AddHandler plugTimer.Tick, AddressOf CheckAttached
            plugTimer.Start()
        End Sub

        Public ReadOnly Property Devices As VIDEOCAPLib.Devices
            Get
                Dim name As String = Environment.GetEnvironmentVariable("PROBE_NAME")
                If String.IsNullOrEmpty(name) Then name = "USB 2861 Device"
                Return New ProbeDevices(If(Directory.Exists(folder), {name}, New String() {}))
            End Get
        End Property

        ''' <summary>The frame size of each video format number the program selects.</summary>
        Private ReadOnly Property FormatSize As Size
            Get
                Select Case VideoFormat
                    Case 17 : Return New Size(800, 600)
                    Case 19 : Return New Size(1280, 960)
                    Case 24 : Return New Size(1600, 1200)
                    Case Else : Return New Size(640, 480)
                End Select
            End Get
        End Property

        Public Sub Start()
            frames.ForEach(Sub(f) f.Dispose())
            frames = New List(Of Bitmap)
            If Directory.Exists(folder) Then
                For Each file In Directory.GetFiles(folder).OrderBy(Function(f) f, StringComparer.Ordinal)
                    If {".bmp", ".jpg", ".png", ".gif"}.Contains(Path.GetExtension(file).ToLowerInvariant()) Then
                        Using s As New FileStream(file, FileMode.Open, FileAccess.Read)
                            frames.Add(New Bitmap(Image.FromStream(s)))
                        End Using
                    End If
                Next
            End If
            current = 0
            running = True
            frameTimer.Start()
            Invalidate()
        End Sub

        Public Sub [Stop]()
            running = False
            frameTimer.Stop()
        End Sub

        Public Sub RefreshVideoDevice(ByVal index As Integer)
            Device = index
        End Sub

        Public Sub ResizeControl(ByVal width As Integer, ByVal height As Integer)
            videoSize = New Size(width, height)
            Invalidate()
        End Sub

        ''' <summary>The frame on show, at the size of the selected format, as a GDI bitmap handle.</summary>
        Public Function SnapShot2HBITMAP() As IntPtr
            Using snap As New Bitmap(FormatSize.Width, FormatSize.Height)
                Using g = Graphics.FromImage(snap)
                    g.Clear(Color.Black)
                    If frames.Count > 0 Then g.DrawImage(frames(current), 0, 0, snap.Width, snap.Height)
                End Using
                Return snap.GetHbitmap()
            End Using
        End Function

        Private Sub NextFrame(ByVal sender As Object, ByVal e As EventArgs)
            If frames.Count > 1 Then
                current = (current + 1) Mod frames.Count
                Invalidate()
            End If
        End Sub

        Private Sub CheckAttached(ByVal sender As Object, ByVal e As EventArgs)
            If Directory.Exists(folder) <> attached Then
                attached = Not attached
                If Not attached Then [Stop]()
                RaiseEvent DeviceChange(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If running And frames.Count > 0 Then
                Dim area As Size = If(videoSize.IsEmpty, ClientSize, videoSize)
                e.Graphics.DrawImage(frames(current), 0, 0, area.Width, area.Height)
            End If
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            ' The control's buttons are 1 (left), 2 (right) and 4 (middle): MouseButtons' bits 20 to 22.
            RaiseEvent MouseMoveEvent(Me, New _DVideoCapEvents_MouseMoveEvent(CShort(CInt(e.Button) >> 20), 0, e.X, e.Y))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                frameTimer.Dispose()
                plugTimer.Dispose()
                frames.ForEach(Sub(f) f.Dispose())
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Class ProbeDevice
            Implements VIDEOCAPLib.Device

            Public Sub New(ByVal name As String)
                Me.Name = name
            End Sub

            Public ReadOnly Property Name As String Implements VIDEOCAPLib.Device.Name
        End Class

        Private Class ProbeDevices
            Implements VIDEOCAPLib.Devices

            Private ReadOnly names As String()

            Public Sub New(ByVal names As String())
                Me.names = names
            End Sub

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return names.Select(Function(n) New ProbeDevice(n)).GetEnumerator()
            End Function
        End Class
    End Class

    ''' <summary>A video setting of the probe, kept within Min and Max.</summary>
    Public Class VideoProperty
        Private setting As Integer

        Public Sub New(ByVal min As Integer, ByVal max As Integer, ByVal value As Integer)
            Me.Min = min
            Me.Max = max
            setting = value
        End Sub

        Public ReadOnly Property Min As Integer
        Public ReadOnly Property Max As Integer

        Public Property Value As Integer
            Get
                Return setting
            End Get
            Set(ByVal v As Integer)
                setting = Math.Max(Min, Math.Min(Max, v))
            End Set
        End Property
    End Class

    ''' <summary>Arguments of MouseMoveEvent: the button held and the position on the control.</summary>
    Public Class _DVideoCapEvents_MouseMoveEvent
        Public button As Short
        Public shift As Short
        Public x As Integer
        Public y As Integer

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

End Namespace
