' Drives the image explorer from the main window as a user would. StartWithThreeImages saves three
' solid-colour frames with F10, and each test then opens the explorer with btnIE and checks what
' it shows, lists and deletes. The tests share the program's GLB globals, such as filePath and
' ImageExplore, and the Shown list of answered message boxes. Answer must therefore be set before
' the press that raises a box. Escape leaves the explorer, and a later btnIE visit is where
' deleted files are checked as gone.
Imports R = ZALDAVO.My.Resources.Resources

''' <summary>The Image Explorer: browsing, showing, deleting and leaving.</summary>
Public Class ExplorerTests
    Inherits ProgramTests

    ''' <summary>Saves the probe's frames as the first three images, each in a colour of its own.</summary>
    Private Function StartWithThreeImages() As Main
        Dim window = Start(ProbeShowing("01_clean.png"))
        ' The order fixes the names: red is saved as Image0001.bmp, green as Image0002.bmp and
        ' blue as Image0003.bmp, as the first test checks.
        For Each shade In {Color.Red, Color.Green, Color.Blue}
            Using picture As New Bitmap(640, 480)
                Graphics.FromImage(picture).Clear(shade)
                window.PictureBox1.Image = picture
                window.PictureBox1.Visible = True
                ' F10 saves whatever PictureBox1 shows, so the picture must be assigned and
                ' visible first.
                Key(window, Keys.F10)
                GetType(Main).GetField("bSave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(window, False)
            End Using
        Next
        ' The picture box is hidden again, so each test starts from the video view before it
        ' presses btnIE.
        window.PictureBox1.Visible = False
        Return window
    End Function

    Private Function ShownColour(ByVal window As Main) As Integer
        ' Every saved frame is one solid colour, so the ARGB value of any single pixel tells which
        ' image is on show.
        Return CType(window.PictureBox1.Image, Bitmap).GetPixel(10, 10).ToArgb()
    End Function

    <Fact>
    Public Sub ShowsTheLastSavedPicksAnotherAndLeavesForTheVideo()
        Dim window = StartWithThreeImages()
        Press(window.btnIE)
        Assert.True(window.Panel_IE.Visible)
        Assert.False(window.GroupBox_Main.Visible)
        ' Opening the explorer shows the newest save, which is the blue third one.
        Assert.Equal(Color.Blue.ToArgb(), ShownColour(window))
        Press(window.btnFilelist)
        Assert.True(window.FileListBox1.Visible)
        Assert.Equal({"Image0001.bmp", "Image0002.bmp", "Image0003.bmp"}, window.FileListBox1.Items.Cast(Of String)())
        ' Selecting the first entry shows Image0001.bmp, the red one.
        window.FileListBox1.SelectedIndex = 0
        Assert.Equal(Color.Red.ToArgb(), ShownColour(window))
        Key(window, Keys.Escape)
        Assert.False(GLB.ImageExplore)
        Assert.False(window.Panel_IE.Visible)
        Assert.False(window.PictureBox1.Visible)
        Assert.True(window.GroupBox_Main.Visible)
    End Sub

    <Fact>
    Public Sub AnotherFolderShowsItsNewestImageAndAnEmptyOneIsSaidToBe()
        Dim window = StartWithThreeImages()
        Dim other = NewFolder()
        ' b.png is copied second, and it is the file the explorer is expected to open in this
        ' folder.
        File.Copy(Path.Combine(SampleFrames, "01_clean.png"), Path.Combine(other, "a.png"))
        File.Copy(Path.Combine(SampleFrames, "03_blurred.png"), Path.Combine(other, "b.png"))
        Press(window.btnIE)
        ChooseFolder(window.FolderBrowserDialog1, other)
        Press(window.btnIF)
        Assert.Equal("b.png", window.FileListBox1.FileName)
        Using blurred As New Bitmap(Path.Combine(other, "b.png"))
            Assert.Equal(blurred.GetPixel(10, 10).ToArgb(), ShownColour(window))
        End Using
        Key(window, Keys.Escape)
        ' The list is pointed at a fresh empty folder, so the next btnIE finds nothing and its
        ' message box text lands in Shown.
        window.FileListBox1.Path = NewFolder()
        Press(window.btnIE)
        Assert.Equal("Image Folder is empty", Shown.Last())
    End Sub

    <Fact>
    Public Sub DeleteAsksRemovesTheEntryAndTheFileGoesAtTheNextVisit()
        Dim window = StartWithThreeImages()
        Press(window.btnIE)
        Press(window.btnFilelist)
        window.FileListBox1.SelectedIndex = 1
        ' With the reply set to No, the box is dismissed and all three entries stay.
        Answer("No")
        Press(window.btnDelFile)
        Assert.Equal(3, window.FileListBox1.Items.Count)
        Answer("Yes")
        Press(window.btnDelFile)
        Assert.Equal("Are you sure you want to delete Image0002.bmp?", Shown.Last())
        Assert.Equal({"Image0001.bmp", "Image0003.bmp"}, window.FileListBox1.Items.Cast(Of String)())
        Key(window, Keys.Escape)
        Press(window.btnIE)
        ' The deleted file is checked only after leaving and visiting again.
        Assert.False(File.Exists(Path.Combine(GLB.filePath, "Image0002.bmp")))
        Press(window.btnFilelist)
        ' Two entries remain: the first press deletes one, and the second finds only the last file
        ' and asks nothing.
        Press(window.btnDelFile)
        Press(window.btnDelFile)
        Assert.Single(window.FileListBox1.Items)
        ' The last remaining file is not offered for deletion.
        Assert.Equal(3, Shown.Where(Function(text) text.StartsWith("Are you sure")).Count())
    End Sub

    <Fact>
    Public Sub TheFileDeletedPastTheQuotaGoesToo()
        Dim window = Start(ProbeShowing("01_clean.png"))
        Using picture As New Bitmap(640, 480)
            For number = 1 To 12
                picture.Save(Path.Combine(GLB.filePath, "Image" & Format(number, "0000") & ".bmp"), Imaging.ImageFormat.Bmp)
            Next
        End Using
        Press(window.btnIE)
        Press(window.btnFilelist)
        Answer("Yes")
        For deleted = 1 To 11
            Press(window.btnDelFile)
        Next
        Assert.Equal("You have exceeded the Quota", Shown.Last())
        Key(window, Keys.Escape)
        Press(window.btnIE)
        Assert.Equal({Path.Combine(GLB.filePath, "Image0001.bmp")}, Directory.GetFiles(GLB.filePath, "*.bmp"))
    End Sub
End Class
