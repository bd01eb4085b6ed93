' Stands in for the vendor logging library (NorthernApex.Logger, TCUtilities.Logging): once initialised,
' log lines at or above the set level are appended to <program>.log beside the program.
Imports System.IO

Namespace NorthernApex

    Public Class Logger
        Public Enum LogLevel
            Debug
            Information
            Warning
            [Error]
            ERR = [Error]
        End Enum

        Private Shared ReadOnly _sync As New Object
        Private Shared _path As String
        Private Shared _level As LogLevel = LogLevel.Information

        Public Shared Sub Initialize()
            Dim program = Reflection.Assembly.GetEntryAssembly()
            _path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(program Is Nothing, "Log", program.GetName().Name) & ".log")
        End Sub

        Public Shared Sub UpdateSettings(settings As LoggerSettings)
            _level = settings.Level
        End Sub

        Public Shared Sub Log(message As String)
            Log(LogLevel.Information, message)
        End Sub

        ''' <summary>Lines logged before Initialize are dropped. A message whose placeholders don't fit
        ''' its arguments is written with the arguments appended.</summary>
        Public Shared Sub Log(level As LogLevel, message As String, ParamArray args() As Object)
            If _path Is Nothing OrElse level < _level Then Return
            Dim text = message
            If args IsNot Nothing AndAlso args.Length > 0 Then
                Try
                    text = String.Format(message, args)
                Catch ex As FormatException
                    text = message & " " & String.Join(", ", args)
                End Try
            End If
            SyncLock _sync
                File.AppendAllText(_path, String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} {1,-11} {2}{3}", DateTime.Now, level, text, Environment.NewLine))
            End SyncLock
        End Sub

        Public Sub WriteException(level As LogLevel, message As String, ex As Exception)
            Log(level, "{0}: {1}", message, ex)
        End Sub
    End Class

    Public Class LoggerSettings
        Public Property Level As Logger.LogLevel
    End Class

    ''' <summary>Short form of Logger.Log.</summary>
    Public Class L
        Public Shared Sub W(level As Logger.LogLevel, message As String, ParamArray args() As Object)
            Logger.Log(level, message, args)
        End Sub
    End Class
End Namespace

Namespace TCUtilities
    Public Class Logging
        Public Shared Function ToLoggerSettings(level As NorthernApex.Logger.LogLevel) As NorthernApex.LoggerSettings
            Return New NorthernApex.LoggerSettings With {.Level = level}
        End Function
    End Class
End Namespace
