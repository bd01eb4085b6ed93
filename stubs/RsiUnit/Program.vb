' Stands in for the RSI label unit (label applicator) that src/RSIDevice.vb drives: 9600 8N1, each
' command framed STX text ETX, each answered RSI_ACK_0002 ETX, or RSI_ERROR_0002 ETX when the unit
' can't carry it out. Usage: RsiUnit.exe <serial port of the unit's end>
Module Program

    Const STX As Char = ChrW(2)
    Const ETX As Char = ChrW(3)
    Const ACK As String = "RSI_ACK_0002"
    Const ERR As String = "RSI_ERROR_0002"

    ' Label geometry as set by LABEL_LENGTH#x.., LABEL_STOP#x.., LABEL_FEED#x..
    Private ReadOnly Geometry As New Dictionary(Of String, Double)
    Private Fed As Integer

    Sub Main(args As String())
        Using port As New SerialPort(args(0), 9600, Parity.None, 8, StopBits.One)
            port.Open()
            Console.WriteLine("RSI unit ready on {0}", args(0))
            Do
                Dim frame As String = port.ReadTo(ETX)
                Dim start As Integer = frame.LastIndexOf(STX)
                Dim reply As String = If(start < 0, ERR, Answer(frame.Substring(start + 1)))
                port.Write(reply & ETX)
                Console.WriteLine("{0} -> {1} (labels fed {2})", frame.Substring(start + 1), reply, Fed)
            Loop
        End Using
    End Sub

    Function Answer(command As String) As String
        Select Case command
            Case "WHOS_THERE", "RSI_98813_4_002"
                ' A reset (the geometry stays) or a move to the focus point.
                Return ACK
            Case "RSTART_NR", "RSTART_GR"
                ' A label can't be fed without its length; GR (bad tag) feeds an extra label.
                If Not Geometry.ContainsKey("LABEL_LENGTH") Then Return ERR
                Fed += If(command = "RSTART_GR", 2, 1)
                Return ACK
        End Select
        Dim parts As String() = command.Split("#"c)
        Dim value As Double
        If parts.Length = 2 AndAlso (parts(0) = "LABEL_LENGTH" OrElse parts(0) = "LABEL_STOP" OrElse parts(0) = "LABEL_FEED") _
            AndAlso parts(1).StartsWith("x") AndAlso Double.TryParse(parts(1).Substring(1), value) AndAlso value >= 0 Then
            Geometry(parts(0)) = value
            Return ACK
        End If
        Return ERR
    End Function

End Module
