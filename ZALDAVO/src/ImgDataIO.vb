' Loads a two-row integer table from a text file in the current directory, using the file's second
' line as row length and the next two lines as rows.
Option Explicit On

Imports System.Math
Imports System.IO
Public Class ImgDataIO

    '******** IMGC******
    Function ImpCirs(ByVal CirName As String) As Integer(,)
        Dim xs As Integer
        Dim ys As Integer
        Dim CirSize As Integer
        Dim Xset As Integer
        Dim ImgC(1, 700) As Integer
        Dim FS As New FileStream(System.IO.Directory.GetCurrentDirectory() & "\" & CirName, FileMode.Open, FileAccess.Read)
        Dim SR As New StreamReader(FS)
        Dim sLine As String
        Dim strLine() As String

        sLine = SR.ReadLine
        Xset = CType(sLine, Integer)

        sLine = SR.ReadLine
        CirSize = CType(sLine, Integer)
        ys = 0
        Do
            sLine = SR.ReadLine
            ' A line that starts with the two-space separator leaves an empty first field, so
            ' values start at index 1: "  5  7" yields 5 and 7.
            strLine = Split(sLine, "  ")
            For xs = 0 To CirSize - 1
                ImgC(ys, xs) = CType(strLine(xs + 1), Integer)
            Next xs
            ys = ys + 1
        Loop Until ys > 1
        FS.Close()
        SR.Close()
        Return ImgC
    End Function

End Class
