' Stand-in for the third-party slider gTrackBar.gTrackBar, which is not served here: a horizontal
' slider between MinValue and MaxValue, moved by mouse, arrow keys and Page Up/Down, raising
' ValueChanged when Value changes. The look-and-feel properties that the designers set are kept;
' the slider is drawn plainly from the two slider colours and the slider image.
Imports System.Drawing.Drawing2D

Namespace Global.gTrackBar

    Public Class ColorLinearGradient
        Public Property ColorA As Color
        Public Property ColorB As Color
    End Class

    Public Class gTrackBar
        Inherits Control

        Public Enum eBrushStyle
            Solid
            Gradient
        End Enum

        Public Enum eShape
            Rectangle
            Square
            Ellipse
        End Enum

        Public Enum eValueDivisor
            e1 = 1
            e10 = 10
            e100 = 100
            e1000 = 1000
        End Enum

        Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

        Private position As Integer
        Private low As Integer = 0
        Private high As Integer = 100

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.Selectable, True)
            DoubleBuffered = True
        End Sub

        Public Property BrushStyle As eBrushStyle
        Public Property ChangeLarge As Integer = 10
        Public Property ChangeSmall As Integer = 1
        Public Property FloatValue As Boolean
        Public Property Label As String
        Public Property SliderCapEnd As LineCap
        Public Property SliderCapStart As LineCap
        Public Property SliderColorHigh As New ColorLinearGradient With {.ColorA = Color.SteelBlue, .ColorB = Color.White}
        Public Property SliderColorLow As New ColorLinearGradient With {.ColorA = Color.White, .ColorB = Color.SteelBlue}
        Public Property SliderImage As Image
        Public Property SliderShape As eShape
        Public Property SliderSize As New Size(20, 20)
        Public Property SliderWidthHigh As Single = 4
        Public Property SliderWidthLow As Single = 4
        Public Property TickInterval As Integer
        Public Property TickThickness As Single
        Public Property UpDownShow As Boolean
        Public Property ValueAdjusted As Single
        Public Property ValueBoxBackColor As Color
        Public Property ValueDivisor As eValueDivisor = eValueDivisor.e1
        Public Property ValueStrFormat As String

        Public Property MinValue As Integer
            Get
                Return low
            End Get
            Set(ByVal v As Integer)
                low = v
                If high < low Then high = low
                Value = position
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return high
            End Get
            Set(ByVal v As Integer)
                high = v
                If low > high Then low = high
                Value = position
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return position
            End Get
            Set(ByVal v As Integer)
                v = Math.Max(low, Math.Min(high, v))
                If v <> position Then
                    position = v
                    ValueAdjusted = CSng(v / ValueDivisor)
                    Invalidate()
                    RaiseEvent ValueChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        ''' <summary>The horizontal span the slider's centre travels over.</summary>
        Private ReadOnly Property Track As Rectangle
            Get
                Dim half As Integer = SliderSize.Width \ 2
                Return New Rectangle(half, 0, Math.Max(1, Width - 2 * half), Height)
            End Get
        End Property

        Private Function SliderX() As Integer
            If high = low Then Return Track.Left
            Return Track.Left + CInt((position - low) * Track.Width / (high - low))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Integer = Height \ 2
            Dim x As Integer = SliderX()
            Using lowPen As New Pen(SliderColorLow.ColorB, SliderWidthLow / 4), highPen As New Pen(SliderColorHigh.ColorA, SliderWidthHigh / 4)
                e.Graphics.DrawLine(lowPen, Track.Left, y, x, y)
                e.Graphics.DrawLine(highPen, x, y, Track.Right, y)
            End Using
            Dim knob As New Rectangle(x - SliderSize.Width \ 2, y - SliderSize.Height \ 2, SliderSize.Width, SliderSize.Height)
            If SliderImage IsNot Nothing Then
                e.Graphics.DrawImage(SliderImage, knob)
            Else
                e.Graphics.FillRectangle(Brushes.SteelBlue, knob)
            End If
            e.Graphics.DrawRectangle(Pens.Navy, knob)
        End Sub

        Private Sub SlideTo(ByVal x As Integer)
            Value = low + CInt(Math.Round((x - Track.Left) * (high - low) / Track.Width))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If e.Button = MouseButtons.Left Then SlideTo(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then SlideTo(e.X)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.Left Or keyData = Keys.Right Or MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.Left, Keys.Down : Value -= ChangeSmall
                Case Keys.Right, Keys.Up : Value += ChangeSmall
                Case Keys.PageDown : Value -= ChangeLarge
                Case Keys.PageUp : Value += ChangeLarge
            End Select
        End Sub
    End Class

End Namespace
