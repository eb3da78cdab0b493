' Stand-in for Excel, a host program that cannot run here; CreateObject("Excel.Application") makes
' it. It keeps the cell values it is given: a workbook file is read and written as rows of cell
' values separated by tabs. Font colours are kept only while the workbook is open.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ProgId("Excel.Application")>
Public Class ExcelApplication
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New ExcelWorkbooks

    Public Sub Quit()
        Workbooks.Opened.Clear()
    End Sub
End Class

Public Class ExcelWorkbooks
    Friend ReadOnly Opened As New List(Of ExcelWorkbook)

    Public ReadOnly Property Count As Integer
        Get
            Return Opened.Count
        End Get
    End Property

    ''' <summary>The workbook at a position from 1.</summary>
    Public Function Item(ByVal index As Integer) As ExcelWorkbook
        Return Opened(index - 1)
    End Function

    Public Function Open(ByVal fileName As String) As ExcelWorkbook
        Dim book As New ExcelWorkbook(Me, fileName)
        Opened.Add(book)
        Return book
    End Function
End Class

Public Class ExcelWorkbook
    Private ReadOnly owner As ExcelWorkbooks
    Private ReadOnly sheet As New ExcelWorksheet

    Friend Sub New(ByVal owner As ExcelWorkbooks, ByVal fileName As String)
        Me.owner = owner
        FullName = fileName
        Dim row As Integer = 0
        For Each line In File.ReadAllLines(fileName)
            row += 1
            Dim values = line.Split(ControlChars.Tab)
            For column = 1 To values.Length
                If values(column - 1) <> "" Then sheet.Cell(row, column).Value = values(column - 1)
            Next
        Next
    End Sub

    Public ReadOnly Property FullName As String

    Public ReadOnly Property Name As String
        Get
            Return FullName.Split("\"c, "/"c).Last()
        End Get
    End Property

    ''' <summary>The worksheet at a position from 1; a workbook here has one.</summary>
    Public Function Worksheets(ByVal index As Integer) As ExcelWorksheet
        If index <> 1 Then Throw New ArgumentOutOfRangeException(NameOf(index))
        Return sheet
    End Function

    Public Sub Save()
        Dim rows = sheet.Cells.Keys.Select(Function(k) k.Item1).DefaultIfEmpty(0).Max()
        Dim columns = sheet.Cells.Keys.Select(Function(k) k.Item2).DefaultIfEmpty(0).Max()
        Dim lines = Enumerable.Range(1, rows).Select(Function(r) String.Join(ControlChars.Tab,
            Enumerable.Range(1, columns).Select(Function(c) If(sheet.Cells.ContainsKey(Tuple.Create(r, c)), CStr(sheet.Cells(Tuple.Create(r, c)).Value), ""))))
        File.WriteAllLines(FullName, lines)
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Boolean = False)
        If SaveChanges Then Save()
        owner.Opened.Remove(Me)
    End Sub
End Class

Public Class ExcelWorksheet
    Friend ReadOnly Cells As New Dictionary(Of Tuple(Of Integer, Integer), ExcelRange)

    Friend Function Cell(ByVal row As Integer, ByVal column As Integer) As ExcelRange
        Dim key = Tuple.Create(row, column)
        If Not Cells.ContainsKey(key) Then Cells(key) = New ExcelRange
        Return Cells(key)
    End Function

    ''' <summary>One cell by its address, such as "B12".</summary>
    Public Function Range(ByVal address As String) As ExcelRange
        Dim m = Regex.Match(address.ToUpperInvariant(), "^([A-Z]+)([0-9]+)$")
        If Not m.Success Then Throw New ArgumentException("Not a cell address: " & address)
        Dim column = m.Groups(1).Value.Aggregate(0, Function(n, ch) n * 26 + Asc(ch) - Asc("A"c) + 1)
        Return Cell(CInt(m.Groups(2).Value), column)
    End Function
End Class

Public Class ExcelRange
    Public Property Value As Object
    Public ReadOnly Property Font As New ExcelFont
End Class

Public Class ExcelFont
    Public Property ColorIndex As Integer
End Class
