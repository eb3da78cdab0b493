''' <summary>
''' The results window: the analysed picture with the verdict, and for each zone the counts that
''' DrawCirs1 fills in beside the criteria they are held to.
''' </summary>
Public Class Form6

    ''' <summary>
    ''' Shows the criteria of the fibre type (MMode 1 is MM, else SM) beside the counts, with the
    ''' iCriteria slots that DrawCirs1's limit test reads. Zone D defects under 10µm have none.
    ''' </summary>
    Public Sub SetInfos(ByVal MMode As Integer)
        Dim mm As Boolean = (MMode = MeasMode.MM)
        CAS1.Text = iCriteria(If(mm, 34, 12))
        CAS2.Text = iCriteria(If(mm, 36, 12))
        CAD1.Text = iCriteria(If(mm, 46, 22))
        CAD2.Text = iCriteria(If(mm, 48, 22))
        CBS1.Text = iCriteria(If(mm, 38, 14))
        CBS2.Text = iCriteria(If(mm, 40, 16))
        CBD1.Text = iCriteria(If(mm, 50, 24))
        CBD2.Text = iCriteria(If(mm, 52, 26))
        CBD3.Text = iCriteria(If(mm, 54, 28))
        CDS1.Text = iCriteria(If(mm, 44, 20))
        CDD1.Text = My.Resources.NoLimit
        CDD2.Text = iCriteria(If(mm, 58, 32))
    End Sub

    ''' <summary>
    ''' Zone D is not counted while MPO is on: its count boxes are greyed and emptied.
    ''' </summary>
    Public Sub SetZoneDColors(ByVal bMPO As Boolean)
        For Each count In {TDS1, TDD1, TDD2}
            count.BackColor = If(bMPO, Color.LightGray, Color.White)
            If bMPO Then count.Text = "-"
        Next
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Using fnt1 As New Font("Arial", 14), brsh1 As New SolidBrush(Color.OrangeRed)
            e.Graphics.DrawString(fileName_noPath, fnt1, brsh1, New PointF(10, 10))
        End Using
    End Sub

End Class
