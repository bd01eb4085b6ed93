''' <summary>
''' One log entry for a tag: order and roll numbers, tag id, serial data and two timestamps.
''' </summary>
Public Class LogRecord
    Public RecId As Integer
    Public OrderNum As String
    Public RollNum As String
    Public TagId As String
    Public SourceRollNum As String
    Public SerialData As String
    Public InitializedStamp As Date
    Public VerifiedStamp As Date
    Public Sub New()

    End Sub


End Class
