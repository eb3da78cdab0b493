Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves an image as the next numbered file: the counter of fileName0 plus one, in filePath
    ''' with fileBase, in the format of fileType. The file is written through a stream, so that a
    ''' path joined with "\" lands in the folder where GDI+ alone would not find it.
    ''' </summary>
    Private Sub SaveNextImage(ByVal picture As Image)
        fileName0 = filePath & "\" & fileBase & Format(Val(Mid(fileName0, Len(fileName0) - 7, 4)) + 1, "0000") & fileEXE
        Using file As New FileStream(fileName0, FileMode.Create)
            picture.Save(file, {ImageFormat.Bmp, ImageFormat.Jpeg, ImageFormat.Png, ImageFormat.Gif}(fileType))
        End Using
        ToolStripStatusLabel0.Text = My.Resources.LastSaved & " " & fileName0
    End Sub

    ''' <summary>
    ''' Saves the picture on show: the analysed one while the results window is open, else the
    ''' frozen one, each once only; else the probe's live frame, new at each Save.
    ''' </summary>
    Public Sub F10()
        If bSave And (Form6.Visible Or PictureBox1.Visible) Then Exit Sub
        If Form6.Visible Then
            SaveNextImage(Form6.PictureBox1.Image)
        ElseIf PictureBox1.Visible Then
            SaveNextImage(PictureBox1.Image)
        Else
            HDL = AxVideoCap1.SnapShot2HBITMAP
            Using frame As Image = Image.FromHbitmap(HDL)
                SaveNextImage(frame)
            End Using
            DeleteObject(HDL)
            Exit Sub
        End If
        bSave = True
    End Sub

    ''' <summary>
    ''' Freezes the frame as FrozenIt does and saves it as the next image, whose name the results
    ''' window then shows.
    ''' </summary>
    Private Sub CaptureIt()
        FrozenIt()
        SaveNextImage(GLB.oImage)
        bSave = True
        RFName = Path.GetFileName(fileName0.Replace("\", "/"))
        bCap = True
    End Sub

    ''' <summary>
    ''' Saves the zoomed picture (SaveBmp), once per zoomed frame.
    ''' </summary>
    Private Sub CaptureIt1()
        SaveNextImage(SaveBmp)
        bSaveZoom = True
    End Sub

    ''' <summary>
    ''' Writes the report header with the criteria into the summary file: the workbook, made from
    ''' its template when missing, or the text log.
    ''' </summary>
    Public Sub F8()
        If ReportType = 1 Then
            If Not System.IO.File.Exists(sumFile) Then System.IO.File.Copy(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Template.xls", sumFile)
            UpdateReport(sumFile)
        Else
            UpdateReportTxt(sumFile)
        End If
    End Sub

    Private Sub FileListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox1.SelectedIndexChanged
        ' FindSavedFile walks the list by selecting each entry in turn; only a pick shows a file.
        If Not bFindSavedFiles Then ShowSavePics()
    End Sub

End Class
