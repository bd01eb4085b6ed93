' Stands in for what is in front of the readers and the camera: the plain text "field file" (syntax in the README)
' that the FEIG, ThingMagic and InSight stand-ins read on every operation and write back after a change.
Imports System.IO

Friend NotInheritable Class FieldFile
    Private ReadOnly _lines As List(Of String)

    Private Sub New(lines As List(Of String))
        _lines = lines
    End Sub

    ''' <summary>LABELINIT_FIELD if set (relative to the working folder), else field.txt beside the program.</summary>
    Friend Shared ReadOnly Property FilePath As String
        Get
            Dim name = Environment.GetEnvironmentVariable("LABELINIT_FIELD")
            If String.IsNullOrEmpty(name) Then Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "field.txt")
            Return Path.GetFullPath(name)
        End Get
    End Property

    ''' <summary>A missing file is an empty field: no reader answers and no tag is seen.</summary>
    Friend Shared Function Load() As FieldFile
        Return New FieldFile(If(File.Exists(FilePath), File.ReadAllLines(FilePath).ToList(), New List(Of String)))
    End Function

    ''' <summary>The lines whose first word is kind (case-insensitive), in file order.</summary>
    Friend Iterator Function Find(kind As String) As IEnumerable(Of FieldLine)
        For i = 0 To _lines.Count - 1
            Dim text = _lines(i).Trim()
            Dim words = text.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If words.Length > 0 AndAlso String.Equals(words(0), kind, StringComparison.OrdinalIgnoreCase) Then
                Yield New FieldLine With {.Index = i, .Words = words, .Rest = text.Substring(words(0).Length).Trim()}
            End If
        Next
    End Function

    ''' <summary>Replaces line index (or appends when index is -1) and writes the file back.</summary>
    Friend Sub Store(index As Integer, text As String)
        If index < 0 Then _lines.Add(text) Else _lines(index) = text
        File.WriteAllLines(FilePath, _lines)
    End Sub
End Class

Friend Class FieldLine
    Friend Index As Integer
    Friend Words As String()
    ''' <summary>The line after its first word.</summary>
    Friend Rest As String
End Class
