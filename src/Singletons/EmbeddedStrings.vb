' Stand-in: the program's hidden strings are not in this repository, and this module decodes none
' of them. Every read returns String.Empty for any offset; it keeps no table of offsets or values.
Namespace Global.Singletons
    Friend Module EmbeddedStrings

        Public Function ReadString(offset As Integer) As String
            Return String.Empty
        End Function

    End Module
End Namespace
