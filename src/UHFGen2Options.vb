''' <summary>
''' Parses a comma-separated options string into a length, an ASCII flag and optional data text,
''' where the first field is the length, the second the flag and an optional third field the data.
''' </summary>
Public Class UHFGen2Options
    Public Length As Integer
    Public IsASCII As Boolean = False
    Public DataStr As String = Nothing
    Sub New(Length As Integer, IsASCII As Boolean)
        Me.Length = Length
        Me.IsASCII = IsASCII
    End Sub

    Public Shared Function ParseUHFGen2Options(Options As String) As UHFGen2Options
        Dim Output As New UHFGen2Options(0, False)
        Dim Split() As String = Options.Split(","c)
        Dim LengthValue As Integer
        Dim ASCIIValue As Byte
        ' Any other field count leaves the defaults of 0 and False, as do an unparsable length or
        ' flag; for example "8,1" gives length 8 with ASCII on.
        If Split.Length = 2 Then
            If (Integer.TryParse(Split(0), LengthValue)) Then
                If (Byte.TryParse(Split(1), ASCIIValue)) Then
                    Output.Length = LengthValue
                    ' Only a flag of exactly 1 sets ASCII, so "8,2" gives ASCII off.
                    Output.IsASCII = ASCIIValue = 1
                End If
            End If
        ElseIf Split.Length = 3 Then
            If (Integer.TryParse(Split(0), LengthValue)) Then
                If (Byte.TryParse(Split(1), ASCIIValue)) Then
                    Output.Length = LengthValue
                    Output.IsASCII = ASCIIValue = 1
                End If
            End If
            ' The data is kept even when the length or flag fails to parse.
            Output.DataStr = Split(2)
        End If
        Return Output
    End Function
End Class
