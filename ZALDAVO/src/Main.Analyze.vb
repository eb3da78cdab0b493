Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares a new frame (GLB.oImage) for CirLocated1: imed gets 1 where the grey level steps
    ''' by more than EdgeStep across a pixel (left to right plus top to bottom), which is on the
    ''' edge of the fibre's cladding and of whatever else the frame holds, and 0 elsewhere; imed0
    ''' gets the grey image that FindC searches when the edges do not give the fibre. A new frame
    ''' starts with no error and may be saved once.
    ''' </summary>
    Private Sub Edge()
        Const EdgeStep As Integer = 40
        Dim x, y As Integer
        GLB.ErrCode = 0
        bSave = False
        Dim grey As New BitmapBytes(GLB.oImage)
        grey.LockBitmap()
        imed0 = grey.MyBmpArray
        For x = 0 To 479
            For y = 0 To 639
                imed(x, y) = 0
                If x > 0 And x < 479 And y > 0 And y < 639 Then
                    If Math.Abs(CInt(imed0(x, y + 1)) - imed0(x, y - 1)) + Math.Abs(CInt(imed0(x + 1, y)) - imed0(x - 1, y)) > EdgeStep Then imed(x, y) = 1
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The Ring overlay: the zone rings around (xc, yc) for Zsize, with the radii and colours of
    ''' DrawCirs1, on a copy of oImage1.
    ''' </summary>
    Public Sub DrawCirs2()
        Dim r As Integer = Zsize / 2
        Dim MyTempBmp As New Bitmap(oImage1)
        Dim g As Graphics = Graphics.FromImage(MyTempBmp)
        Dim rings As New List(Of KeyValuePair(Of Integer, Color))
        Dim inner As Color = If(bMPO, Color.OrangeRed, Color.Yellow)
        If MMode = MeasMode.MM Then
            rings.Add(New KeyValuePair(Of Integer, Color)(Int(r * 65 / 125), inner))
        Else
            rings.Add(New KeyValuePair(Of Integer, Color)(Int(r * 9 / 125), inner))
            rings.Add(New KeyValuePair(Of Integer, Color)(Int(r * 25 / 125), inner))
        End If
        rings.Add(New KeyValuePair(Of Integer, Color)(Int(r * 120 / 125), Color.Green))
        rings.Add(New KeyValuePair(Of Integer, Color)(Int(r * 130 / 125), Color.Green))
        rings.Add(New KeyValuePair(Of Integer, Color)(2 * r, Color.Blue))
        For Each ring In rings
            Using p As New Pen(ring.Value, 1)
                g.DrawEllipse(p, yc - ring.Key, xc - ring.Key, 2 * ring.Key, 2 * ring.Key)
            End Using
        Next
        g.Dispose()
        AfterBmp = MyTempBmp
        PictureBox1.Image = AfterBmp
        GLB.oImage = oImage1
    End Sub

    ''' <summary>
    ''' Freezes the frame just taken (GLB.oImage) for analysis with the centre and size found or
    ''' set, shows it with the zone circle, and lets it be saved once.
    ''' </summary>
    Private Sub FrozenIt()
        oImage1 = GLB.oImage
        ImageFroze = True
        bSave = False
        bCap = False
        fileName_noPath = My.Resources.Frozen
        ToolStripStatusLabel0.Text = My.Resources.FrozenImage
        DrawCir()
    End Sub

    ''' <summary>
    ''' Analyses a frame, behind the dongle: on a live click the probe's frame is taken and the
    ''' fibre located first; a frozen frame is analysed with the centre it has. The results window
    ''' shows the verdict, and the summary gets its record.
    ''' </summary>
    Public Sub F12()
        If Not (GLB.HLite > 0 And GLB.bDog) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If Not AnalyzeOnFrozen And Not GLB.b200 Then
            FreezeIt()
            oImage1 = GLB.oImage
            Edge()
            CirLocated1()
        End If
        Gray()
        DrawCirs1()
        Form6.Show()
        Form6.BringToFront()
        If Form6.lbFName.Text <> "" Then fileName_noPath = Form6.lbFName.Text
        SaveSummary()
        ToolStripStatusLabel0.Text = Form6.PF.Text
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The frozen picture lies over the video, so a click on it analyses, as a click on the video
    ''' does; not while the centre is set by hand or saved images are browsed.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Not (GLB.bCali Or ImageExplore) Then F12()
    End Sub

End Class
