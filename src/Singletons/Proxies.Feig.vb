Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class FeigConfigReader
        Public Shared Function Invoke(comm As FEIG.CPRComm, block As Byte, location As FEIG.CfgLocation, buffer As Byte()) As Boolean
            ' The buffer is passed by value, but arrays are reference types. The callee can fill
            ' the caller's array but not replace it, so the caller sizes it first.
            Return comm.ReadConfig(block, location, buffer)
        End Function
    End Class
    Friend NotInheritable Class FeigConfigWriter
        Public Shared Function Invoke(comm As FEIG.CPRComm, block As Byte, location As FEIG.CfgLocation, data As Byte()) As Boolean
            ' Takes the same block and location arguments as FeigConfigReader, with the data
            ' supplied by the caller, and returns the Boolean unchanged.
            Return comm.WriteConfig(block, location, data)
        End Function
    End Class
    Friend NotInheritable Class FeigConnectionChecker
        Public Shared Function Invoke(comm As FEIG.CPRComm) As Boolean
            Return comm.IsConnected()
        End Function
    End Class
    Friend NotInheritable Class FeigReaderConnector
        Public Shared Sub Invoke(comm As FEIG.CPRComm, portName As String, baudRate As Integer, parity As System.IO.Ports.Parity, dataBits As Integer, stopBits As System.IO.Ports.StopBits)
            ' Forwards the serial port settings unchanged and in order.
            comm.Connect(portName, baudRate, parity, dataBits, stopBits)
        End Sub
    End Class
    Friend NotInheritable Class FeigReaderDisconnector
        Public Shared Sub Invoke(comm As FEIG.CPRComm)
            comm.Disconnect()
        End Sub
    End Class
    Friend NotInheritable Class FeigTagSelector
        Public Shared Function Invoke(comm As FEIG.CPRComm, id As ULong) As Boolean
            ' The id is a 64-bit ULong, the type TransponderIdReader returns.
            Return comm.SelectTag(id)
        End Function
    End Class
    Friend NotInheritable Class SecurityStatusReader
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, status As Byte()) As Boolean
            ' The status array is passed by value like the config buffer, so it must be allocated
            ' before the call.
            Return comm.ReadSecurityStatus(mode, id, firstBlock, count, status)
        End Function
    End Class
    Friend NotInheritable Class TagAfiWriter
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, afi As Byte) As Boolean
            Return comm.WriteAFI(mode, id, afi)
        End Function
    End Class
    Friend NotInheritable Class TagBlockLocker
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, block As Byte, lockOption As Byte) As Boolean
            ' The block is a Byte, which limits it to 0 through 255.
            Return comm.LockBlock(mode, id, block, lockOption)
        End Function
    End Class
    Friend NotInheritable Class TagBlocksReader
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, ByRef data As Byte(), ByRef security As Byte()) As Boolean
            ' The data and security arrays are ByRef, so the callee may hand back new arrays and
            ' the caller's variables see them after return.
            Return comm.ReadBlocks(mode, id, firstBlock, count, data, security)
        End Function
    End Class
    Friend NotInheritable Class TagBlocksWriter
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Integer, blockSize As Integer, data As Byte()) As Boolean
            ' Count is an Integer here but a Byte in TagBlocksReader. The block size travels with
            ' the data array.
            Return comm.WriteBlocks(mode, id, firstBlock, count, blockSize, data)
        End Function
    End Class
    Friend NotInheritable Class TagSystemInfoReader
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, ByRef info As FEIG.ISOSystemInfo) As Boolean
            ' The info argument is ByRef, so the structure filled by GetSystemInfo reaches the
            ' caller.
            Return comm.GetSystemInfo(mode, id, info)
        End Function
    End Class
    Friend NotInheritable Class TagWordsReader
        Public Shared Function Invoke(comm As FEIG.CPRComm, id As ULong, firstBlock As Byte, wordCount As Byte, ByRef words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            ' The words array is ByRef and maxBlocksPerCall is passed through unchanged.
            Return comm.ReadWords(id, firstBlock, wordCount, words, maxBlocksPerCall)
        End Function
    End Class
    Friend NotInheritable Class TagWordsWriter
        Public Shared Function Invoke(comm As FEIG.CPRComm, id As ULong, firstBlock As Byte, wordCount As Integer, words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            ' The words array is passed by value, and wordCount is an Integer rather than the
            ' reader's Byte.
            Return comm.WriteWords(id, firstBlock, wordCount, words, maxBlocksPerCall)
        End Function
    End Class
    Friend NotInheritable Class TransponderIdReader
        Public Shared Function Invoke(t As FEIG.OBIDComm.ISOTransponderData) As ULong
            ' Returns the transponder's ULong ID, which the FEIG proxies take as their id
            ' argument.
            Return t.ID
        End Function
    End Class
    Friend NotInheritable Class TransponderTextReader
        Public Shared Function Invoke(t As FEIG.OBIDComm.ISOTransponderData) As String
            ' Returns ToString of the transponder data.
            Return t.ToString()
        End Function
    End Class
End Namespace
