' Appends one summary record per measurement to sumFile, either as a row in an Excel workbook
' through late-bound COM automation or as a comma-separated line in a text log, depending on
' GLB.ReportType. Every value comes from the text fields on Form6. The Excel path turns a value's
' font red when its field is flagged on the form. sFileLine holds the next worksheet row and must
' be set before the first Excel save.
Imports Microsoft.Win32
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO.Ports
Imports ZALDAVO.Utilz
Imports System.Net.Sockets
Imports ZALDAVO.ScreenCapture
Imports System.Runtime.InteropServices
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports AxUMHCONTROLLib
Imports System.Data.SqlTypes

Partial Public Class Main
   Inherits System.Windows.Forms.Form

#Region " Write Measurement Data to files "
   ''' <summary>
   ''' Does nothing unless bSummary is True. The same sixteen fields are written in either format,
   ''' in the same order.
   ''' </summary>
   Public Sub SaveSummary()
      'Save 

      If bSummary = True Then
         ' An empty test time aborts before any file is opened, so sFileLine and the files stay
         ' unchanged.
         If Form6.TTime.Text = "" Then
            MsgBox(My.Resources.SavingFail)
            Exit Sub
         End If

         ' A ReportType of 1 selects the workbook; any other value falls through to the text log.
         If GLB.ReportType = 1 Then
            Try
               CloseReportExcel()
               ' Any failure from here to the end of the Try block lands in the Catch.
               xlsApp = CreateObject("Excel.Application", "")
               xlsApp.Visible = False
               Dim loc As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Template.xls"
               ' A new summary workbook is seeded from Template.xls in My Documents. If the
               ' template is missing, File.Copy throws and the no-Excel message appears.
               If System.IO.File.Exists(sumFile) = False Then
                  System.IO.File.Copy(loc, sumFile)
               End If

               xlsWB = xlsApp.Workbooks.Open(sumFile)
               ' Only the first worksheet receives data.
               xlsSheet = xlsWB.Worksheets(1)

               With xlsSheet
                  Dim row As String

                  ' Each address joins a column letter to sFileLine. For example, when sFileLine
                  ' is 5 the record fills A5 through P5.
                  row = "A" + CStr(sFileLine)
                  .Range(row).Value = GLB.fileName_noPath

                  row = "B" + CStr(sFileLine)
                  .Range(row).Value = Form6.TTime.Text

                  row = "C" + CStr(sFileLine)
                  .Range(row).Value = Form6.PF.Text
                  ' ColorIndex 3 is red in Excel's default palette.
                  If Form6.PF.Text = My.Resources.FAIL Then .Range(row).Font.ColorIndex = 3

                  row = "D" + CStr(sFileLine)
                  If GLB.MMode = MeasMode.SM Then
                     .Range(row).Value = "SM"
                  Else
                     .Range(row).Value = "MM"
                  End If

                  row = "E" + CStr(sFileLine)
                  .Range(row).Value = Form6.TAS1.Text
                  ' The form's flag is read by color name, so a field is marked red only when its
                  ' BackColor is exactly the named color LightPink.
                  If Form6.TAS1.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "F" + CStr(sFileLine)
                  .Range(row).Value = Form6.TAS2.Text
                  If Form6.TAS2.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "G" + CStr(sFileLine)
                  .Range(row).Value = Form6.TAD1.Text
                  If Form6.TAD1.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "H" + CStr(sFileLine)
                  .Range(row).Value = Form6.TAD2.Text
                  If Form6.TAD2.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "I" + CStr(sFileLine)
                  .Range(row).Value = Form6.TBS1.Text
                  If Form6.TBS1.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "J" + CStr(sFileLine)
                  .Range(row).Value = Form6.TBS2.Text
                  If Form6.TBS2.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "K" + CStr(sFileLine)
                  .Range(row).Value = Form6.TBD1.Text
                  If Form6.TBD1.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "L" + CStr(sFileLine)
                  .Range(row).Value = Form6.TBD2.Text
                  If Form6.TBD2.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "M" + CStr(sFileLine)
                  .Range(row).Value = Form6.TBD3.Text
                  If Form6.TBD3.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "N" + CStr(sFileLine)
                  .Range(row).Value = Form6.TDS1.Text
                  If Form6.TDS1.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "O" + CStr(sFileLine)
                  .Range(row).Value = Form6.TDD1.Text
                  If Form6.TDD1.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3

                  row = "P" + CStr(sFileLine)
                  .Range(row).Value = Form6.TDD2.Text
                  If Form6.TDD2.BackColor.Name = "LightPink" Then .Range(row).Font.ColorIndex = 3
               End With

               ' The workbook is saved and closed before Quit ends the Excel instance created
               ' above.
               xlsWB.Save()
               xlsWB.Close()
               xlsApp.Quit()

               ' The row advances only after a successful save. After an exception the next record
               ' reuses the same row.
               sFileLine = sFileLine + 1

            Catch ex As Exception
               ' Every exception, including a missing template or a locked file, shows this same
               ' message.
               MsgBox(My.Resources.z1NoExcel, MsgBoxStyle.Exclamation, My.Resources.CVPlus)
            End Try

         Else
            'Create Log File
            Dim ss1 As String
            Dim MMode As String
            ' Uses the same SM/MM text as column D of the workbook.
            If GLB.MMode = MeasMode.SM Then
               MMode = "SM"
            Else
               MMode = "MM"
            End If
            Dim loc As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Template.txt"
            ' Without the template the log starts with no header; the writer below creates it.
            If System.IO.File.Exists(sumFile) = False And System.IO.File.Exists(loc) Then
               System.IO.File.Copy(loc, sumFile)
            End If
            Dim objWriter As System.IO.StreamWriter
            ' Opens in append mode, so each call adds one line and creates the file if it is
            ' absent.
            objWriter = My.Computer.FileSystem.OpenTextFileWriter(sumFile, True)
            ' Fields are joined with plain commas and no quoting, in the workbook's column order A
            ' to P.
            ss1 = GLB.fileName_noPath + "," + Form6.TTime.Text + "," + Form6.PF.Text + "," + MMode + "," + Form6.TAS1.Text + "," _
                + Form6.TAS2.Text + "," + Form6.TAD1.Text + "," + Form6.TAD2.Text + "," + Form6.TBS1.Text + "," + Form6.TBS2.Text + "," _
                + Form6.TBD1.Text + "," + Form6.TBD2.Text + "," + Form6.TBD3.Text + "," + Form6.TDS1.Text + "," + Form6.TDD1.Text + "," + Form6.TDD2.Text
            objWriter.WriteLine(ss1)
            ' Closing flushes the line and releases the file before the next call.
            objWriter.Close()
         End If
      End If
   End Sub
#End Region

End Class
