Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class ArrayRangeCopier
        Public Shared Sub Invoke(source As Array, sourceIndex As Integer, destination As Array, destinationIndex As Integer, length As Integer)
            ' Array.Copy copies overlapping ranges within one array correctly. It throws
            ' ArgumentException when a range runs past either array's end, for example copying 4
            ' elements from index 8 of a 10-element array.
            Array.Copy(source, sourceIndex, destination, destinationIndex, length)
        End Sub
    End Class
    Friend NotInheritable Class ByteChunkReader
        Public Shared Function Invoke(r As NorthernApex.Utility.ByteReader, count As Integer) As Byte()
            ' Forwards the count to ReadBytes and returns its array.
            Return r.ReadBytes(count)
        End Function
    End Class
    Friend NotInheritable Class ByteChunkWriter
        Public Shared Sub Invoke(writer As NorthernApex.Utility.ByteWriter, data As Byte())
            writer.WriteBytes(data)
        End Sub
    End Class
    Friend NotInheritable Class ByteReaderFactory
        Public Shared Function Invoke(data As Byte()) As NorthernApex.Utility.ByteReader
            Return New NorthernApex.Utility.ByteReader(data)
        End Function
    End Class
    Friend NotInheritable Class ByteWriterFactory
        Public Shared Function Invoke(flag As Boolean) As NorthernApex.Utility.ByteWriter
            ' The flag goes to the ByteWriter constructor unchanged.
            Return New NorthernApex.Utility.ByteWriter(flag)
        End Function
    End Class
    Friend NotInheritable Class ByteWriterResultReader
        Public Shared Function Invoke(w As NorthernApex.Utility.ByteWriter) As Byte()
            Return w.Result
        End Function
    End Class
    Friend NotInheritable Class ComponentDisposer
        Public Shared Sub Invoke(c As System.ComponentModel.Component)
            ' Disposing a component that is sited in a container also removes it from that
            ' container.
            c.Dispose()
        End Sub
    End Class
    Friend NotInheritable Class CurrentTimeReader
        Public Shared Function Invoke() As Date
            ' Date.Now is local wall-clock time, which can jump with daylight saving or clock
            ' changes. The Stopwatch proxies below are unaffected by such jumps.
            Return Date.Now
        End Function
    End Class
    Friend NotInheritable Class EmptyEventArgsFactory
        Public Shared Function Invoke() As EventArgs
            ' Builds a new EventArgs carrying no data on each call.
            Return New EventArgs()
        End Function
    End Class
    Friend NotInheritable Class ExceptionMessageReader
        Public Shared Function Invoke(ex As Exception) As String
            Return ex.Message
        End Function
    End Class
    Friend NotInheritable Class LeveledMessageLogger
        Public Shared Sub Invoke(level As NorthernApex.Logger.LogLevel, message As String, args As Object())
            ' Passes the level, the message and the argument array to Logger.Log unchanged.
            NorthernApex.Logger.Log(level, message, args)
        End Sub
    End Class
    Friend NotInheritable Class MessageLogger
        Public Shared Sub Invoke(message As String)
            NorthernApex.Logger.Log(message)
        End Sub
    End Class
    Friend NotInheritable Class NullableByteWrapper
        Public Shared Function Invoke(value As Byte) As Byte?
            ' The result always has HasValue True and holds the given byte.
            Return New Nullable(Of Byte)(value)
        End Function
    End Class
    Friend NotInheritable Class ObjectValueCopier
        Public Shared Function Invoke(o As Object) As Object
            ' GetObjectValue returns a copy of a boxed value type and the same reference for
            ' anything else. Changing the result for a boxed structure leaves the original box
            ' alone.
            Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(o)
        End Function
    End Class
    Friend NotInheritable Class PlainObjectFactory
        Public Shared Function Invoke() As Object
            ' Each call returns a distinct object, so two results never compare equal by
            ' reference.
            Return New Object()
        End Function
    End Class
    Friend NotInheritable Class StopwatchElapsedReader
        Public Shared Function Invoke(sw As Stopwatch) As TimeSpan
            ' Elapsed adds up across every Start and Stop pair; nothing here resets it.
            Return sw.Elapsed
        End Function
    End Class
    Friend NotInheritable Class StopwatchFactory
        Public Shared Function Invoke() As Stopwatch
            ' A new Stopwatch starts stopped with zero elapsed, until StopwatchStarter runs.
            Return New Stopwatch()
        End Function
    End Class
    Friend NotInheritable Class StopwatchMillisecondsReader
        Public Shared Function Invoke(sw As Stopwatch) As Long
            ' Whole milliseconds only: 1.9 ms of elapsed time reads as 1.
            Return sw.ElapsedMilliseconds
        End Function
    End Class
    Friend NotInheritable Class StopwatchStarter
        Public Shared Sub Invoke(sw As Stopwatch)
            ' Start on a stopwatch that is already running has no effect.
            sw.Start()
        End Sub
    End Class
    Friend NotInheritable Class StopwatchStopper
        Public Shared Sub Invoke(sw As Stopwatch)
            ' Stop on a stopwatch that is not running has no effect.
            sw.Stop()
        End Sub
    End Class
    Friend NotInheritable Class ThreadSleeper
        Public Shared Sub Invoke(ms As Integer)
            ' Blocks the calling thread, and on the UI thread the window stops repainting
            ' meanwhile. A value of 0 gives up the rest of the time slice, -1 waits forever, and
            ' other negative values throw.
            System.Threading.Thread.Sleep(ms)
        End Sub
    End Class
    Friend NotInheritable Class TransponderListItemReader
        Public Shared Function Invoke(list As List(Of FEIG.OBIDComm.ISOTransponderData), index As Integer) As FEIG.OBIDComm.ISOTransponderData
            ' Throws ArgumentOutOfRangeException for an index below zero or at or past Count.
            Return list(index)
        End Function
    End Class
End Namespace
