''' <summary>
''' The criteria window: the thresholds that Gray reads and, for SM and MM fibres, the largest
''' count of each kind that a zone may hold (a number, or No Limit). OK keeps them in iCriteria
''' and in the settings, which Main_Load reads back.
''' </summary>
Public Class fmCri

    ''' <summary>The iCriteria slots shown, each with what it holds.</summary>
    Private Shared ReadOnly Slots As New Dictionary(Of Integer, String) From {
        {2, "Threshold: zone A defects"}, {4, "Threshold: zone A defects, MM centre"},
        {6, "Threshold: zone B defects"}, {10, "Threshold: zone C and D defects"},
        {12, "SM zone A scratches"}, {22, "SM zone A defects"},
        {14, "SM zone B scratches, width ≤ 3µm"}, {16, "SM zone B scratches, width > 3µm"},
        {24, "SM zone B defects < 2µm"}, {26, "SM zone B defects 2-5µm"}, {28, "SM zone B defects > 5µm"},
        {20, "SM zone D scratches"}, {32, "SM zone D defects ≥ 10µm"},
        {34, "MM zone A scratches, width ≤ 5µm"}, {36, "MM zone A scratches, width > 5µm"},
        {46, "MM zone A defects ≤ 5µm"}, {48, "MM zone A defects > 5µm"},
        {38, "MM zone B scratches, width ≤ 5µm"}, {40, "MM zone B scratches, width > 5µm"},
        {50, "MM zone B defects < 2µm"}, {52, "MM zone B defects 2-5µm"}, {54, "MM zone B defects > 5µm"},
        {44, "MM zone D scratches"}, {58, "MM zone D defects ≥ 10µm"}}

    ''' <summary>Replaces the criteria in iCriteria with those kept by an earlier OK.</summary>
    Public Shared Sub ReadSaved()
        For Each slot In Slots.Keys
            iCriteria(slot) = GetSetting("LVIC", "CRITERIA", CStr(slot), iCriteria(slot))
        Next
    End Sub

    Private Sub fmCri_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each slot In Slots
            DataGridView1.Rows(DataGridView1.Rows.Add(slot.Value, iCriteria(slot.Key))).Tag = slot.Key
        Next
    End Sub

    ''' <summary>Makes iCriteria hold what the window holds.</summary>
    Public Sub CheckStandard()
        For Each row As DataGridViewRow In DataGridView1.Rows
            iCriteria(CInt(row.Tag)) = CStr(row.Cells(1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Thresholds must be numbers, limits whole numbers or No Limit; then the criteria are applied
    ''' and kept.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim value As String = Trim(CStr(row.Cells(1).Value))
            If String.Equals(value, My.Resources.NoLimit, StringComparison.OrdinalIgnoreCase) And CInt(row.Tag) >= 12 Then
                value = My.Resources.NoLimit
            ElseIf Not IsNumeric(value) OrElse (CInt(row.Tag) >= 12 And (Val(value) < 0 Or Val(value) <> Int(Val(value)))) Then
                MsgBox(CStr(row.Cells(0).Value) & ": " & value, MsgBoxStyle.Exclamation, My.Resources.CVPlus)
                Exit Sub
            End If
            row.Cells(1).Value = value
        Next
        CheckStandard()
        For Each slot In Slots.Keys
            SaveSetting("LVIC", "CRITERIA", CStr(slot), iCriteria(slot))
        Next
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

End Class
