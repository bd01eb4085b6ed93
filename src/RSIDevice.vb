' Drives a label terminal over a serial port with a framed text protocol: each command is wrapped
' in STX and ETX, written, and the reply is read up to the next ETX. The constructor opens the
' port and runs a startup handshake. Print starts, label settings and the generic command
' dispatcher all go through SerialWrite, which reopens the port when needed and closes it after
' every exchange. A reply containing the error token becomes an exception through CheckResponse.
' Unsolicited data is read by the DataReceived handler, which SerialWrite detaches during an
' exchange so the handler cannot take the reply.
Imports System.IO.Ports
Imports NorthernApex

Public Class RSIDevice

    Private RSIConnected As Boolean
    Private WithEvents mSerialPort As SerialPort
    Private mLabelLength As Double
    Private mLabelStopPosition As Double
    Private mLabelFeedTime As Double


    ''' <summary>
    ''' SerialWrite reads a reply only as far as the first ETX, so a command or a reply body must
    ''' not contain this character.
    ''' </summary>
    Const STX As Char = Chr(2)      '# RSI Commands Start with This
    Const ETX As Char = Chr(3)      '# RSI Commands End with This

    '# System Commands
    Const CYCLE_STARTUP As String = "WHOS_THERE"            '# This command resets the terminal
    Const CMND_LENGTH As String = "LABEL_LENGTH#"           '# This command sets the label length
    Const CMND_STOP_DISTANCE As String = "LABEL_STOP#"      '# This command sets the label stop position
    Const CMND_FEED_DISTANCE As String = "LABEL_FEED#"      '# This command sets how far the terminal feeds
    Const CMND_PRINT_NO_EXTRA As String = "RSTART_NR"       '# This requires that we can send multiple RSI commands in which case pulling air at our stick point is better
    Const CMND_PRINT_EXTRA_LABEL As String = "RSTART_GR"    '# This requires that EVERY command including STOP is given or else the printer prints another label
    Const PRINTER_ACK As String = "RSI_ACK_0002"

    '# Focus opt stick area: 98, 813
    Const FOCUS_POINT As String = "RSI_98813_4_002"

    Const ERROR_RESPONSE As String = "RSI_ERROR_0002"


    Public Sub New(ByVal PortName As String)
        ' The one-second timeouts make a silent terminal fail fast: ReadTo throws after 1000 ms,
        ' and SerialWrite turns that into an ApplicationException.
        Me.mSerialPort = New SerialPort(PortName, 9600, Parity.None, 8, StopBits.One)
        Me.mSerialPort.ReadTimeout = 1000
        Me.mSerialPort.WriteTimeout = 1000
        Me.mSerialPort.Open()

        ' Because the handshake runs here, construction throws if the terminal does not answer or
        ' reports an error. The port is left closed afterwards, since SerialWrite closes it after
        ' each exchange.
        Me.StatusCheck()
    End Sub

    Public Shared Function Create(ByVal PortName As String) As RSIDevice
        Return New RSIDevice(PortName)
    End Function

    ''' <summary>
    ''' Unlike RunCommand, both print starts pass the reply through CheckResponse, so an error token
    ''' from the terminal is raised to the caller.
    ''' </summary>
    Public Sub StartGoodTag()
        Me.CheckResponse(Me.SerialWrite(CMND_PRINT_NO_EXTRA))
    End Sub

    Public Sub StartBadTag()
        Me.CheckResponse(Me.SerialWrite(CMND_PRINT_EXTRA_LABEL))
    End Sub

    Public Sub StatusCheck()
        '# Run Startup Command
        Me.RSIConnected = False
        Me.CheckResponse(Me.SerialWrite(CYCLE_STARTUP))
        Me.RSIConnected = True
    End Sub

    Public Sub Connect()
        Me.StatusCheck()
    End Sub

    Public Sub Reconnect()
        Me.StatusCheck()
    End Sub

    Public Sub Trigger()
        Me.StartGoodTag()
    End Sub

    ''' <summary>
    ''' Command must equal one of the constants exactly, and any other value is ignored. Replies are
    ''' not checked here. For example, ("LABEL_STOP#", "7") sends "LABEL_STOP#x7", while a Params
    ''' value that fails to parse only logs an error and sends nothing.
    ''' </summary>
    Public Sub RunCommand(ByVal Command As String, ByVal Params As String)
        '# This Sub is used to handle all other RSI commands

        Dim paramValue As Double = 0

        Select Case Command
            Case CYCLE_STARTUP
                Me.SendTerminalCommand(CYCLE_STARTUP)

            Case CMND_LENGTH

                If Double.TryParse(Params, paramValue) Then
                    '# Set the Label Length
                    Me.SendTerminalCommand(String.Concat(CMND_LENGTH, Me.ConvertToTerminalParam(paramValue)))
                Else
                    Logger.Log(Logger.LogLevel.Error, "Provided Parameters of {1} are not valid", Params)
                End If


            Case CMND_STOP_DISTANCE

                If Double.TryParse(Params, paramValue) Then
                    '# Set the Label Stop Distance
                    Me.SendTerminalCommand(String.Concat(CMND_STOP_DISTANCE, Me.ConvertToTerminalParam(paramValue)))
                Else
                    Logger.Log(Logger.LogLevel.Error, "Provided Parameters of {1} are not valid", Params)
                End If


            Case CMND_FEED_DISTANCE

                If Double.TryParse(Params, paramValue) Then
                    '# Set the Label Feed Distance
                    Me.SendTerminalCommand(String.Concat(CMND_FEED_DISTANCE, Me.ConvertToTerminalParam(paramValue)))
                Else
                    Logger.Log(Logger.LogLevel.Error, "Provided Parameters of {1} are not valid", Params)
                End If


            Case CMND_PRINT_EXTRA_LABEL
                '# Bad Tag Print
                Me.SendTerminalCommand(CMND_PRINT_EXTRA_LABEL)

            Case CMND_PRINT_NO_EXTRA
                '# Good Tag Print
                Me.SendTerminalCommand(CMND_PRINT_NO_EXTRA)

            Case FOCUS_POINT
                '# Move to Focus Point
                Me.SendTerminalCommand(FOCUS_POINT)

        End Select

    End Sub


    ''' <summary>
    ''' Returns the trimmed raw reply without error checking, so each caller decides whether to
    ''' inspect it.
    ''' </summary>
    Public Function SendTerminalCommand(ByVal Command As String) As String

        Return Me.SerialWrite(Command)

    End Function

    ''' <summary>
    ''' The Double field is exposed as Integer, so the getter converts it with VB's implicit
    ''' rounding. Each assignment updates the field before it sends, so if the send throws, the
    ''' field already holds the new value.
    ''' </summary>
    Public Property LabelLength() As Integer
        Get
            Return Me.mLabelLength
        End Get
        Set(ByVal Value As Integer)
            Me.mLabelLength = Value
            Me.SendTerminalCommand(String.Concat(CMND_LENGTH, Me.ConvertToTerminalParam(Me.mLabelLength)))
        End Set
    End Property

    Public Property LabelStopPosition() As Integer
        Get
            Return Me.mLabelStopPosition
        End Get
        Set(ByVal Value As Integer)
            Me.mLabelStopPosition = Value
            Me.SendTerminalCommand(String.Concat(CMND_STOP_DISTANCE, Me.ConvertToTerminalParam(Me.mLabelStopPosition)))
        End Set
    End Property

    Public Property LabelFeedTime() As Integer
        Get
            Return Me.mLabelFeedTime
        End Get
        Set(ByVal Value As Integer)
            Me.mLabelFeedTime = Value
            Me.SendTerminalCommand(String.Concat(CMND_FEED_DISTANCE, Me.ConvertToTerminalParam(Me.mLabelFeedTime)))
        End Set
    End Property

    ''' <summary>
    ''' Writes the feed value, sending a LABEL_FEED# command.
    ''' </summary>
    Public Sub SetLabelSpeed(ByVal Value As Integer)
        Me.LabelFeedTime = Value
    End Sub

    Public Sub SetLabelLength(ByVal Value As Integer)
        Me.LabelLength = Value
    End Sub

    Public Sub SetLabelStop(ByVal Value As Integer)
        Me.LabelStopPosition = Value
    End Sub


    Public ReadOnly Property isConnected() As Boolean
        Get
            Return Me.RSIConnected
        End Get
    End Property

    Public ReadOnly Property PortName() As String
        Get
            Return Me.mSerialPort.PortName
        End Get
    End Property

#Region "Private Functions"

    ''' <summary>
    ''' Prefixes the number with x, so 40 becomes "x40" and 12.5 becomes "x12.5". Formatting follows
    ''' the current culture, which can change the decimal separator.
    ''' </summary>
    Private Function ConvertToTerminalParam(ByVal Param As Double) As String
        Return String.Format("x{0}", Param)
    End Function

    Private Function SerialWrite(ByVal Content As String) As String

        ' Needed because every exchange closes the port before it returns.
        If Me.mSerialPort.IsOpen = False Then
            Me.mSerialPort.Open()
        End If


        Dim reply As String = String.Empty

        Try
            ' Detaching the handler stops the event thread from reading the reply at the same time
            ' as ReadTo below.
            RemoveHandler Me.mSerialPort.DataReceived, AddressOf mSerialPort_DataReceived
            Me.mSerialPort.Write(String.Concat(STX, Content, ETX))
            reply = Me.mSerialPort.ReadTo(ETX)

            ' Trim removes whitespace but not the leading STX. CheckResponse still works because
            ' it uses Contains.
            reply = reply.Trim()

            AddHandler Me.mSerialPort.DataReceived, AddressOf mSerialPort_DataReceived
        Catch ex As Exception
            ' The port is closed and the cause is logged. The new exception carries only the port
            ' name, not the original exception.
            Me.mSerialPort.Close()

            Logger.Log(Logger.LogLevel.Error, "The Serial Port has thrown an Exception: {0}", ex.Message)
            Throw New ApplicationException(String.Format("Failed to Write to the Serial Port [{0}].", Me.mSerialPort.PortName))
        End Try

        Me.mSerialPort.Close()

        Return reply
    End Function

    Private Sub CheckResponse(ByVal Response As String)
        ' A substring match, so the error token is found anywhere in the reply.
        If Response.Contains(ERROR_RESPONSE) Then
            Throw New ApplicationException("The RSI reported an error.")
        End If
    End Sub

#End Region


#Region "Private Subs"
    Private Sub mSerialPort_DataReceived(ByVal sender As Object,
                                            ByVal e As SerialDataReceivedEventArgs) Handles mSerialPort.DataReceived

        ' Runs on the port's event thread for data that arrives outside SerialWrite. Nothing on that
        ' thread catches an exception, so a failure is logged and not thrown.
        If Me.mSerialPort.BytesToRead > 0 Then
            ' ReadTo blocks for up to ReadTimeout if an ETX never arrives. That timeout ends up in
            ' this catch.
            Try
                Me.CheckResponse(Me.mSerialPort.ReadTo(ETX))
            Catch ex As Exception

                Logger.Log(Logger.LogLevel.Error, "The RSI Encountered an error when reading the data returned from the serial port: {0}", ex.Message)
            End Try

        End If
    End Sub

#End Region

End Class
