Imports System.Runtime.InteropServices
Imports System.Math
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created no container-owned components, so it
        ' is checked before disposing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both dispose paths so the base form always releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Win32 IsZoomed returns nonzero when the given window is maximized.
    ''' </summary>
    <DllImport("user32", EntryPoint:="IsZoomed", _
        ExactSpelling:=True, CharSet:=CharSet.Ansi, _
        SetLastError:=True)> _
    Public Shared Function apiIsZoomed(ByVal hWnd As _
        IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Releases a GDI object handle such as one returned by Bitmap.GetHbitmap. The garbage
    ''' collector never frees these handles, so each one created must be passed here exactly once,
    ''' or the process runs out of GDI handles.
    ''' </summary>
    <DllImport("gdi32", EntryPoint:="DeleteObject", _
        ExactSpelling:=True, CharSet:=CharSet.Ansi, _
        SetLastError:=True)> _
    Public Shared Function DeleteObject(ByVal hObject As _
        IntPtr) As Integer
    End Function

    Private deviceNumber As Integer  'VC_Camera
    Private formLoad As Boolean  'ZoomForm
    Private Zones0 As Integer  'ZoomForm
    Private Zsize As Integer  'ZoomForm
    Private Zsize_MZA As Integer
    Private HLite0 As Integer
    Private fResize As Boolean  'ZoomForm
    Private fWidth0 As Integer  'ZoomForm
    Private fHeight0 As Integer  'ZoomForm
    'Detect no code or probe

    Public xc, yc As Integer 'center in x, y pixels
    Public xc1, yc1 As Integer 'center in x, y pixels
    Dim rc As Integer 'center radia in pixels
    Dim rc0 As Integer 'saving xc1,yc1,rc, so not changed during multiple snapshots
    Dim AfterBmp As Bitmap
    Dim SaveBmp As Bitmap
    Dim ZoomImage As Image
    Dim HDL As IntPtr

    ' for particle count
    Dim pCount As Integer
    Public bCount As Boolean
    Dim Xmin, Xmax, Ymin, Ymax As Integer
    Dim sImage As Image
    Dim oImage1 As Image
    Dim fImage As Image
    Dim iP As Integer

    'Declarations for printing file
    'Printing Summary file and paint a section on the paper
    Public sumFile As String ' Summary file
    Public sFileLine As Integer    ' Line of summary file
    Public bSummary As Boolean ' need summary flag for manual capture

    Private lTime As Double

    Private RFName As String
    Public iMPO As Integer
    Public viWidth As Integer
    Public viHeight As Integer
    ''' <summary>
    ''' Held As Object so Excel is reached through late binding and the project needs no
    ''' compile-time reference to its interop assembly.
    ''' </summary>
    Private xlsApp As Object
    Private xlsWB As Object
    Private xlsSheet As Object
    Public CommandLine As String
    ''' <summary>
    ''' Decimal keeps repeated zoom steps exact, so adding and removing the same increment returns
    ''' to the same value.
    ''' </summary>
    Private ZoomFactor As Decimal

    Private fname As String

End Class
