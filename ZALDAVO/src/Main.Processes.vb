Partial Public Class Main
    Inherits Form

    Private Sub Killsnap()
        For Each p As Process In Process.GetProcessesByName("snap")
            p.Kill()
        Next
    End Sub

    Private Sub KillAllExcels()
        ' Only the hidden instances, those without a window as this program starts them, are ended;
        ' an Excel the user works in is left alone.
        For Each p As Process In Process.GetProcessesByName("EXCEL")
            If p.MainWindowHandle = IntPtr.Zero Then p.Kill()
        Next
    End Sub

    Private Sub CloseReportExcel()
        Dim nName As String = ""
        ' Keeps the last path segment, the file name that matches the workbook's Name.
        For Each part In sumFile.Split("\"c)
            nName = part
        Next

        Try
            ' Attaches to a running instance and throws when none is running.
            xlsApp = GetObject(, "Excel.Application")

            If (Not IsNothing(xlsApp)) Then
                If xlsApp.Workbooks.Count > 0 Then
                    Dim num As Integer = xlsApp.Workbooks.Count
                    ' Count down because closing a workbook removes it from the 1-based collection
                    ' and shifts later indexes.
                    Do While num >= 1
                        Dim xlsBook = xlsApp.Workbooks.Item(num)
                        If xlsBook.name = nName Then
                            xlsApp.Workbooks.Item(num).Close(SaveChanges:=False)
                        End If
                        num = num - 1
                    Loop
                End If
            End If
        Catch ex As Exception
            ' A busy instance rejects the COM call, so the hidden EXCEL processes are ended.
            If ex.Message.Contains("Call was rejected by callee") Then
                KillAllExcels()
            ElseIf ex.Message.Contains("Cannot create ActiveX component.") Then

            End If
        End Try
        xlsApp = Nothing
    End Sub

End Class
