Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class AvedroDisposableWordsBuilder
        Public Shared Function Invoke(uid As ULong, country As UInteger, disposable As AvedroRfid.RfidTagDisposable.eTagDisposableType, treatment As AvedroRfid.RfidTagDisposable.eTagTreatmentType) As UInteger()
            ' Hands the four values to the shared RfidTagDisposable.BuildWords and returns its
            ' UInteger array. That is the 32-bit element type TagWordsWriter in the FEIG proxies
            ' takes.
            Return AvedroRfid.RfidTagDisposable.BuildWords(uid, country, disposable, treatment)
        End Function
    End Class
    Friend NotInheritable Class AvedroOptionsParser
        Public Shared Function Invoke(options As String) As Avedro
            ' Forwards the options string to the shared Avedro.ParseOptions and returns its
            ' result.
            Return Avedro.ParseOptions(options)
        End Function
    End Class
    Friend NotInheritable Class DeviceLabelFeedTimeReader
        Public Shared Function Invoke(d As RSIDevice) As Integer
            ' Reads the LabelFeedTime property of the device each call.
            Return d.LabelFeedTime
        End Function
    End Class
    Friend NotInheritable Class DeviceLabelLengthReader
        Public Shared Function Invoke(d As RSIDevice) As Integer
            Return d.LabelLength
        End Function
    End Class
    Friend NotInheritable Class DeviceLabelLengthSetter
        Public Shared Sub Invoke(d As RSIDevice, value As Integer)
            ' The setters here call device methods such as SetLabelLength, while the length is
            ' read back through the LabelLength property in DeviceLabelLengthReader.
            d.SetLabelLength(value)
        End Sub
    End Class
    Friend NotInheritable Class DeviceLabelSpeedSetter
        Public Shared Sub Invoke(d As RSIDevice, value As Integer)
            d.SetLabelSpeed(value)
        End Sub
    End Class
    Friend NotInheritable Class DeviceLabelStopSetter
        Public Shared Sub Invoke(d As RSIDevice, value As Integer)
            d.SetLabelStop(value)
        End Sub
    End Class
    Friend NotInheritable Class Gen2OptionsParser
        Public Shared Function Invoke(options As String) As UHFGen2Options
            ' Forwards the options string to the shared ParseUHFGen2Options.
            Return UHFGen2Options.ParseUHFGen2Options(options)
        End Function
    End Class
    Friend NotInheritable Class HfTagDataFactory
        Public Shared Function Invoke(data As String, isAscii As Boolean) As TagDataHF
            ' Passes the text and the isAscii flag to the TagDataHF constructor unchanged.
            Return New TagDataHF(data, isAscii)
        End Function
    End Class
    Friend NotInheritable Class HfTagDataTextReader
        Public Shared Function Invoke(data As TagDataHF) As String
            Return data.DataStr
        End Function
    End Class
    Friend NotInheritable Class LorratorCsvFormatter
        Public Shared Function Invoke(tag As LORRATORTag) As String
            ' Returns whatever GetCSVString builds for this tag.
            Return tag.GetCSVString()
        End Function
    End Class
    Friend NotInheritable Class LorratorDataEncryptor
        Public Shared Function Invoke(tag As LORRATORTag, tagId As Byte()) As Byte()
            ' Passes the tag id bytes to GetEncryptedDataBytes and returns the resulting array.
            Return tag.GetEncryptedDataBytes(tagId)
        End Function
    End Class
    Friend NotInheritable Class LorratorOptionsParser
        Public Shared Function Invoke(options As String) As LORRATORTag
            ' Forwards the options string to the shared LORRATORTag.ParseOptions.
            Return LORRATORTag.ParseOptions(options)
        End Function
    End Class
    Friend NotInheritable Class LorratorTagFactory
        Public Shared Function Invoke(rfidType As LORRATORTag.RFID_CONST_TYPE) As LORRATORTag
            ' Builds a new tag of the given RFID type; LorratorTypeReader reads the type back.
            Return New LORRATORTag(rfidType)
        End Function
    End Class
    Friend NotInheritable Class LorratorTypeReader
        Public Shared Function Invoke(tag As LORRATORTag) As LORRATORTag.RFID_CONST_TYPE
            Return tag.RFIDType
        End Function
    End Class
    Friend NotInheritable Class RsiDeviceFactory
        Public Shared Function Invoke(portName As String) As RSIDevice
            ' Each call builds a separate RSIDevice for the named port.
            Return New RSIDevice(portName)
        End Function
    End Class
    Friend NotInheritable Class TagDataAsciiFactory
        Public Shared Function Invoke(dataStr As String, pc As UShort, isAscii As Boolean) As TagData
            ' Passes isAscii as the third constructor argument, unlike TagDataFactory.
            Return New TagData(dataStr, pc, isAscii)
        End Function
    End Class
    Friend NotInheritable Class TagDataFactory
        Public Shared Function Invoke(data As String, pc As UShort) As TagData
            ' Calls the two-argument constructor, so no isAscii choice is made here.
            Return New TagData(data, pc)
        End Function
    End Class
    Friend NotInheritable Class TagDataTextReader
        Public Shared Function Invoke(data As TagData) As String
            Return data.DataStr
        End Function
    End Class
    Friend NotInheritable Class TagDataTextSetter
        Public Shared Sub Invoke(t As TagData, value As String)
            ' Assigns DataStr directly on the given TagData.
            t.DataStr = value
        End Sub
    End Class
    Friend NotInheritable Class TagDataWordsReader
        Public Shared Function Invoke(data As TagData) As UShort()
            ' Returns the data as UShort, that is 16-bit words, unlike the UInteger words of the
            ' Avedro builder.
            Return data.DataAsUnt16Array
        End Function
    End Class
End Namespace
