' Stand-in for the VB6 compatibility FileListBox (Microsoft.VisualBasic.Compatibility, not on this
' machine): a list of the names of the files in Path that match Pattern (patterns separated by ";"),
' in name order, read again by Refresh and whenever Path or Pattern changes.
Imports System.IO

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox

        Private folder As String = Directory.GetCurrentDirectory()
        Private patterns As String = "*.*"

        Public Sub New()
            ReadFolder()
        End Sub

        Public Property Path As String
            Get
                Return folder
            End Get
            Set(ByVal value As String)
                folder = value
                ReadFolder()
            End Set
        End Property

        Public Property Pattern As String
            Get
                Return patterns
            End Get
            Set(ByVal value As String)
                patterns = value
                ReadFolder()
            End Set
        End Property

        ''' <summary>The name of the selected file, without its folder; empty when none is selected.</summary>
        Public ReadOnly Property FileName As String
            Get
                Return If(SelectedIndex < 0, "", CStr(Items(SelectedIndex)))
            End Get
        End Property

        ''' <summary>Reads the folder again when the program asks (not when Windows Forms repaints).</summary>
        Public Shadows Sub Refresh()
            ReadFolder()
            MyBase.Refresh()
        End Sub

        Private Sub ReadFolder()
            Items.Clear()
            If Not Directory.Exists(folder) Then Return
            Dim names = patterns.Split(";"c).SelectMany(Function(p) Directory.GetFiles(folder, p.Trim())) _
                .Select(Function(f) IO.Path.GetFileName(f)).Distinct().OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase)
            Items.AddRange(names.ToArray())
        End Sub
    End Class

End Namespace
