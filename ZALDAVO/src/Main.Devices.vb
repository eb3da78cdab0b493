' Finds a supported capture device among those the VideoCap control lists, sets it up for 640x480
' capture, and separately enables or disables analysis buttons from a dongle check; both routines
' set shared form fields that other code reads.
Imports VIDEOCAPLib

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Init option1- when Option form Cancel button is clicked

    Public Sub InitOption1()
        On Error GoTo errhandle
        Dim sDevice As String
        Dim oDevices As Devices
        Dim i As Integer

        '==================Open the selected device ===================
        i = 0
        deviceNumber = i
        Options.lbVideoDevice.Text = ""

        NoProbe = True
        oDevices = AxVideoCap1.Devices
        Dim n1 As Device
        ' No exit follows a match, so if several devices match, the last one listed wins.
        For Each n1 In oDevices
            sDevice = (n1.Name)
            If sDevice.StartsWith("USB 28", StringComparison.Ordinal) Or sDevice.StartsWith("WDM 28", StringComparison.Ordinal) Or sDevice.StartsWith("Vimicro", StringComparison.Ordinal) Then
                deviceName = n1.Name
                Options.lbVideoDevice.Text = deviceName
                deviceNumber = i
                NoProbe = False 'Found probe
            End If
            i = i + 1
        Next

        ' With no match, the control's device is left unchanged and nothing starts.
        If NoProbe Then
            Exit Sub
        End If

        AxVideoCap1.Device = deviceNumber
        AxVideoCap1.LicenseKey = "YOUR_VIDEOCAP_LICENSE_KEY"
        AxVideoCap1.ShowDateTime = False ' Timestamp
        Bitw = 640
        Bith = 480
        Bitw1 = Bitw - 1
        Bith1 = Bith - 1

        FocusMaxPoint = 3000000

        b640 = True   '640x480 CMOS or USB2.0 device
        ' A "Vimicro" match takes the CMOS branch, where formatNumber is stored but not applied to
        ' the control.
        If deviceName.Substring(0, 6) <> "USB 28" And deviceName.Substring(0, 6) <> "WDM 28" Then
            bCMOS = True
            formatNumber = 12
            If b200 Then
                b640 = False
                WideViewVF()
            Else
                NormalViewVF()
            End If
        Else
            bCMOS = False
            If deviceName.Substring(0, 6) = "WDM 28" Then
                formatNumber = 1 'YUY2 (640x480)
            ElseIf deviceName.Substring(0, 6) = "USB 28" Then
                formatNumber = 4  '1.3M YUY2 (640x480)
            End If
            AxVideoCap1.VideoFormat = formatNumber
            formatName = "YUY2 (640x480)"
            AxVideoCap1.Start()
        End If
        Exit Sub
' Settings made before the failing statement stay in place.
errhandle:
        MsgBox("Error in InitOption1!!!")
    End Sub

    Private Sub CheckDog1()
        Dim nCount1 As Integer
        nCount1 = AxU.OperateDog()

        ' A match enables notes only when AnalysisReportFormat is 1 and leaves btnAnalyze
        ' unchanged.
        If AxU.memdata <> "YOUR_DONGLE_KEY" Then
            MsgBox(My.Resources.NoDongle1)
            bDog = False
            btnAnalyze.Enabled = False
            btnNotes.Enabled = False
            HLite = 0
        Else
            bDog = True
            If AnalysisReportFormat = 1 Then
                btnNotes.Enabled = True
            End If
        End If

    End Sub

End Class
