Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    ''' <summary>
    ''' Encoding.ASCII turns characters above U+007F into "?" when encoding and bytes above &amp;H7F
    ''' into "?" when decoding, so round trips keep only 7-bit text intact.
    ''' </summary>
    Friend NotInheritable Class AsciiEncodingReader
        Public Shared Function Invoke() As System.Text.Encoding
            Return System.Text.Encoding.ASCII
        End Function
    End Class
    Friend NotInheritable Class ByteFormatter
        ''' <summary>
        ''' The format is a .NET numeric format string, e.g. 26 with "X2" gives "1A"; an unknown
        ''' format throws FormatException.
        ''' </summary>
        Public Shared Function Invoke(value As Byte, format As String) As String
            Return value.ToString(format)
        End Function
    End Class
    Friend NotInheritable Class DateTextFormatter
        Public Shared Function Invoke(value As Date) As String
            Return value.ToString()
        End Function
    End Class
    Friend NotInheritable Class DecimalToIntegerConverter
        ''' <summary>
        ''' CInt rounds half to even, e.g. 2.5 gives 2 and 3.5 gives 4; values outside the Integer
        ''' range throw OverflowException.
        ''' </summary>
        Public Shared Function Invoke(value As Decimal) As Integer
            Return CInt(value)
        End Function
    End Class
    Friend NotInheritable Class EmptyStringChecker
        ''' <summary>
        ''' Returns True for both Nothing and "", so callers need no separate null test.
        ''' </summary>
        Public Shared Function Invoke(value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function
    End Class
    Friend NotInheritable Class HexBytesParser
        Public Shared Function Invoke(hex As String) As Byte()
            Return NorthernApex.Utility.ArrayEx.HexToBytes(hex)
        End Function
    End Class
    Friend NotInheritable Class IntegerTextFormatter
        Public Shared Function Invoke(value As Integer) As String
            Return value.ToString()
        End Function
    End Class
    Friend NotInheritable Class IntegerToStringConverter
        Public Shared Function Invoke(value As Integer) As String
            Return CStr(value)
        End Function
    End Class
    Friend NotInheritable Class LongTimeFormatter
        Public Shared Function Invoke(d As Date) As String
            Return d.ToLongTimeString()
        End Function
    End Class
    Friend NotInheritable Class MessageFormatter
        Public Shared Function Invoke(format As String, args As Object()) As String
            Return String.Format(format, args)
        End Function
    End Class
    Friend NotInheritable Class NumberRounder
        Public Shared Function Invoke(value As Double) As Double
            ' Math.Round on a Double also rounds half to even, so 2.5 gives 2.0 and 3.5 gives 4.0.
            Return Math.Round(value)
        End Function
    End Class
    Friend NotInheritable Class NumericValueChecker
        Public Shared Function Invoke(expression As Object) As Boolean
            ' IsNumeric returns False for Nothing rather than throwing, so it can guard the CInt
            ' and CUInt conversions in this file.
            Return IsNumeric(expression)
        End Function
    End Class
    Friend NotInheritable Class StringIdentityConverter
        Public Shared Function Invoke(s As String) As String
            ' String.ToString returns the same instance, and Nothing throws
            ' NullReferenceException.
            Return s.ToString()
        End Function
    End Class
    Friend NotInheritable Class StringRightPadder
        Public Shared Function Invoke(s As String, width As Integer, pad As Char) As String
            ' Pads only when width exceeds the length, e.g. "AB", 5, "0"c gives "AB000"; a smaller
            ' width returns s unchanged and a negative one throws.
            Return s.PadRight(width, pad)
        End Function
    End Class
    Friend NotInheritable Class StringSplitter
        Public Shared Function Invoke(s As String, separator As Char()) As String()
            ' Adjacent separators give empty entries, e.g. "a,,b" split on "," gives {"a", "",
            ' "b"}.
            Return s.Split(separator)
        End Function
    End Class
    Friend NotInheritable Class StringToByteConverter
        Public Shared Function Invoke(value As String) As Byte
            ' CByte rounds half to even, throws OverflowException outside 0 to 255 (e.g. "256"),
            ' and throws InvalidCastException for non-numeric text.
            Return CByte(value)
        End Function
    End Class
    Friend NotInheritable Class StringToDateConverter
        Public Shared Function Invoke(value As String) As Date
            ' CDate parses by the current culture, so the same text can give different dates on
            ' different machines; text it cannot parse throws InvalidCastException.
            Return CDate(value)
        End Function
    End Class
    Friend NotInheritable Class StringToIntegerConverter
        Public Shared Function Invoke(s As String) As Integer
            Return CInt(s)
        End Function
    End Class
    Friend NotInheritable Class StringToUIntegerConverter
        Public Shared Function Invoke(value As String) As UInteger
            ' Negative text such as "-1" throws OverflowException, while UIntegerTryParser returns
            ' False instead.
            Return CUInt(value)
        End Function
    End Class
    Friend NotInheritable Class SubstringExtractor
        Public Shared Function Invoke(s As String, startIndex As Integer, length As Integer) As String
            ' Throws ArgumentOutOfRangeException when startIndex + length passes the end; e.g.
            ' "ABCDEF", 2, 3 gives "CDE", but 4, 3 throws.
            Return s.Substring(startIndex, length)
        End Function
    End Class
    Friend NotInheritable Class TextBytesDecoder
        Public Shared Function Invoke(enc As System.Text.Encoding, bytes As Byte()) As String
            Return enc.GetString(bytes)
        End Function
    End Class
    Friend NotInheritable Class TextBytesEncoder
        Public Shared Function Invoke(enc As System.Text.Encoding, s As String) As Byte()
            Return enc.GetBytes(s)
        End Function
    End Class
    Friend NotInheritable Class ThreeArgFormatter
        Public Shared Function Invoke(format As String, arg0 As Object, arg1 As Object, arg2 As Object) As String
            Return String.Format(format, arg0, arg1, arg2)
        End Function
    End Class
    Friend NotInheritable Class ThreeStringConcatenator
        Public Shared Function Invoke(str0 As String, str1 As String, str2 As String) As String
            ' String.Concat treats a Nothing argument as "", so no part needs checking first.
            Return String.Concat(str0, str1, str2)
        End Function
    End Class
    Friend NotInheritable Class TwoArgFormatter
        Public Shared Function Invoke(format As String, arg0 As Object, arg1 As Object) As String
            ' A placeholder above {1} throws FormatException, and a Nothing argument prints as
            ' empty text.
            Return String.Format(format, arg0, arg1)
        End Function
    End Class
    Friend NotInheritable Class TwoStringConcatenator
        Public Shared Function Invoke(str0 As String, str1 As String) As String
            Return String.Concat(str0, str1)
        End Function
    End Class
    Friend NotInheritable Class UIntegerToStringConverter
        Public Shared Function Invoke(value As UInteger) As String
            Return CStr(value)
        End Function
    End Class
    Friend NotInheritable Class UIntegerTryParser
        Public Shared Function Invoke(s As String, ByRef result As UInteger) As Boolean
            ' Never throws; for text that is empty, negative or above 4294967295 it returns False
            ' and sets result to 0.
            Return UInteger.TryParse(s, result)
        End Function
    End Class
    Friend NotInheritable Class VbStringComparer
        Public Shared Function Invoke(a As String, b As String, textCompare As Boolean) As Integer
            ' Returns -1, 0 or 1; Nothing compares equal to "", and textCompare True ignores case,
            ' so "abc" against "ABC" gives 0.
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(a, b, textCompare)
        End Function
    End Class
End Namespace
