' Stand-in: the program's hidden numeric constants are not in this repository, and this module
' decodes none of them. Every read returns the type's empty value (0, 0.0) for any offset; it keeps
' no table of offsets or values.
Namespace Global.Singletons
    Friend Module EmbeddedData

        Public Function ReadInt32(offset As Integer) As Integer
            Return 0
        End Function

        Public Function ReadDouble(offset As Integer) As Double
            Return 0.0
        End Function

        Public Function ReadSingle(offset As Integer) As Single
            Return 0.0F
        End Function

    End Module
End Namespace
