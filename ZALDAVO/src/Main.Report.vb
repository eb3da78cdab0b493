' Fills the header and acceptance-criteria block of an existing report workbook through Excel
' automation, then saves it and shuts Excel down. UpdateReport first calls CloseReportExcel, then
' starts a hidden Excel instance held in the shared xlsApp, xlsWB and xlsSheet fields. It writes
' localized labels from My.Resources into rows 1 to 3 and 5, and copies entries of the shared
' iCriteria array into rows 4 and 6. The shared ErrCode1 field reports whether the final
' save-and-quit step failed.
Option Strict Off
Option Explicit On
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' fn4 must name a workbook Excel can open; only its first worksheet is written, and the cells
    ''' touched below are overwritten.
    ''' </summary>
    Public Sub UpdateReport(ByVal fn4 As String)


        CloseReportExcel()

        ' CreateObject returns a late-bound COM object, so the member calls on it and on the
        ' workbook and sheet compile only because Option Strict is Off.
        xlsApp = CreateObject("Excel.Application")
        With xlsApp
            ' Keeping Excel hidden means no window appears while the cells are filled.
            .Visible = False
        End With
        xlsWB = xlsApp.Workbooks.Open(fn4)
        ' Worksheets(1) is the first sheet by position, since Excel collections are 1-based.
        xlsSheet = xlsWB.Worksheets(1)
        With xlsSheet
            .Range("A1").Value = My.Resources.z3Filename
            .Range("B1").Value = My.Resources.z3TestTime
            .Range("C1").Value = My.Resources.z3PassFail
            .Range("D1").Value = My.Resources.z3FiberType
            .Range("E1").Value = My.Resources.z3ZoneA
            .Range("I1").Value = My.Resources.z3ZoneB
            .Range("N1").Value = My.Resources.z3ZoneD
            .Range("E2").Value = My.Resources.z3Scratches
            .Range("G2").Value = My.Resources.z3Defects
            .Range("I2").Value = My.Resources.z3Scratches
            .Range("K2").Value = My.Resources.z3Defects
            .Range("N2").Value = My.Resources.z3Scratches
            .Range("O2").Value = My.Resources.z3Defects

            ' Column A names the block. Row 3 labels the first criteria set and row 5 labels a
            ' second set, each pairing a width or diameter caption with a size band. For example,
            ' I3 becomes z3Width followed by "≤3µm".
            .Range("A3").Value = My.Resources.z3Criteria
            .Range("E3").Value = My.Resources.z3Any
            .Range("G3").Value = My.Resources.z3Any
            .Range("I3").Value = My.Resources.z3Width + "≤3µm"
            .Range("J3").Value = My.Resources.z3Width + ">3µm"
            .Range("K3").Value = My.Resources.z3Dia + "<2µm"
            .Range("L3").Value = My.Resources.z3Dia + "2-5µm"
            .Range("M3").Value = My.Resources.z3Dia + ">5µm"
            .Range("N3").Value = My.Resources.z3Any
            .Range("O3").Value = My.Resources.z3Dia + "<10µm"
            .Range("P3").Value = My.Resources.z3Dia + "≥10µm"

            .Range("E5").Value = My.Resources.z3Width + "≤5µm"
            .Range("F5").Value = My.Resources.z3Width + ">5µm"
            .Range("G5").Value = My.Resources.z3Dia + "≤5µm"
            .Range("H5").Value = My.Resources.z3Dia + ">5µm"
            .Range("I5").Value = My.Resources.z3Width + "≤5µm"
            .Range("J5").Value = My.Resources.z3Width + ">5µm"
            .Range("K5").Value = My.Resources.z3Dia + "<2µm"
            .Range("L5").Value = My.Resources.z3Dia + "2-5µm"
            .Range("M5").Value = My.Resources.z3Dia + ">5µm"
            .Range("N5").Value = My.Resources.z3Any
            .Range("O5").Value = My.Resources.z3Dia + "<10µm"
            .Range("P5").Value = My.Resources.z3Dia + "≥10µm"

            ' Rows 4 and 6 take iCriteria values under the labels above them, using only even
            ' indices in a non-sequential order. For example, iCriteria(14) lands in I4 under the
            ' I3 band. A cell whose value differs from the NoLimit text gets font ColorIndex 3,
            ' which is red in Excel's default palette.
            .Range("E4").Value = iCriteria(12)
            If iCriteria(12) <> My.Resources.NoLimit Then .Range("E4").Font.ColorIndex = 3
            .Range("G4").Value = iCriteria(22)
            If iCriteria(22) <> My.Resources.NoLimit Then .Range("G4").Font.ColorIndex = 3
            .Range("I4").Value = iCriteria(14)
            If iCriteria(14) <> My.Resources.NoLimit Then .Range("I4").Font.ColorIndex = 3
            .Range("J4").Value = iCriteria(16)
            If iCriteria(16) <> My.Resources.NoLimit Then .Range("J4").Font.ColorIndex = 3
            .Range("K4").Value = iCriteria(24)
            If iCriteria(24) <> My.Resources.NoLimit Then .Range("K4").Font.ColorIndex = 3
            .Range("L4").Value = iCriteria(26)
            If iCriteria(26) <> My.Resources.NoLimit Then .Range("L4").Font.ColorIndex = 3
            .Range("M4").Value = iCriteria(28)
            If iCriteria(28) <> My.Resources.NoLimit Then .Range("M4").Font.ColorIndex = 3
            .Range("N4").Value = iCriteria(20)
            If iCriteria(20) <> My.Resources.NoLimit Then .Range("N4").Font.ColorIndex = 3
            .Range("O4").Value = iCriteria(30)
            .Range("P4").Value = iCriteria(32)
            If iCriteria(32) <> My.Resources.NoLimit Then .Range("P4").Font.ColorIndex = 3

            .Range("E6").Value = iCriteria(34)
            If iCriteria(34) <> My.Resources.NoLimit Then .Range("E6").Font.ColorIndex = 3
            .Range("F6").Value = iCriteria(36)
            If iCriteria(36) <> My.Resources.NoLimit Then .Range("F6").Font.ColorIndex = 3
            .Range("G6").Value = iCriteria(46)
            If iCriteria(46) <> My.Resources.NoLimit Then .Range("G6").Font.ColorIndex = 3
            .Range("H6").Value = iCriteria(48)
            If iCriteria(48) <> My.Resources.NoLimit Then .Range("H6").Font.ColorIndex = 3
            .Range("I6").Value = iCriteria(38)
            If iCriteria(38) <> My.Resources.NoLimit Then .Range("I6").Font.ColorIndex = 3
            .Range("J6").Value = iCriteria(40)
            If iCriteria(40) <> My.Resources.NoLimit Then .Range("J6").Font.ColorIndex = 3
            .Range("K6").Value = iCriteria(50)
            If iCriteria(50) <> My.Resources.NoLimit Then .Range("K6").Font.ColorIndex = 3
            .Range("L6").Value = iCriteria(52)
            If iCriteria(52) <> My.Resources.NoLimit Then .Range("L6").Font.ColorIndex = 3
            .Range("M6").Value = iCriteria(54)
            If iCriteria(54) <> My.Resources.NoLimit Then .Range("M6").Font.ColorIndex = 3
            .Range("N6").Value = iCriteria(44)
            If iCriteria(44) <> My.Resources.NoLimit Then .Range("N6").Font.ColorIndex = 3
            .Range("O6").Value = iCriteria(56)
            .Range("P6").Value = iCriteria(58)
            If iCriteria(58) <> My.Resources.NoLimit Then .Range("P6").Font.ColorIndex = 3

        End With
        ' ErrCode1 is cleared first so an earlier failure does not linger. It reflects only the
        ' save, close and quit steps, because exceptions from opening or writing cells are not
        ' caught here.
        ErrCode1 = 0
        Try
            xlsWB.Save()
            xlsWB.Close()
            ' If Save or Close throws, Quit is skipped and ErrCode1 becomes 1.
            xlsApp.Quit()
        Catch ex As Exception
            ErrCode1 = 1
        End Try
    End Sub

End Class
