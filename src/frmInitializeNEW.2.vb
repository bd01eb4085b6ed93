Imports System.IO.Ports
Imports Fenrivel.RFID
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.FEIG
Imports Cognex.InSight
Imports NorthernApex.Utility
Imports NorthernApex.Utility.ArrayEx
Imports NorthernApex.Utility.FileIO
Imports NorthernApex.Utility.Collection
Imports Singletons

Partial Public Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#Region "RFID Reader Communications"
#End Region

#Region "Camera Communications"
#End Region

#End Region

#Region "Workstation Specific Hardware Setup Functions"

#Region "RFID Reader"
    ''' <summary>
    ''' Returns Nothing once the reader answers, otherwise a message read from EmbeddedStrings.
    ''' baudRate is written only when a rate succeeds; after a failure the caller keeps the value it
    ''' passed in.
    ''' </summary>
    Private Function TryConnectBaudRates(portName As String, ByRef baudRate As Integer) As String
        ' The first call creates the comm object. Later calls reuse it after passing it to
        ' SingletonHolder0893.
        If _mercuryComm Is Nothing Then
            _mercuryComm = SingletonHolder120.Invoke()
        Else
            SingletonHolder0893.Execute(_mercuryComm)
        End If

        If Not StringChecker.Invoke(portName) Then
            ' Rates are tried in list order and the first one that succeeds wins. An empty list
            ' leaves the check below to report failure.
            For Each br As Integer In BaudRateList
                StaticHolder048.Execute(_mercuryComm, portName, br)
                If SingletonHolder0673.Execute(_mercuryComm) Then
                    baudRate = br
                    Exit For
                End If
            Next
        End If

        ' This check runs after the loop, so a portName that StringChecker accepts skips every
        ' attempt and is judged by the existing connection state.
        If Not SingletonHolder0673.Execute(_mercuryComm) Then
            Return EmbeddedStrings.ReadString(7977)
        End If

        Return Nothing
    End Function

    Private Function ConfigureReader() As Boolean
        Try
            Dim tmpBaud As Integer
            Dim isInitialized As Boolean
            Dim tmpPort As String = Nothing
            tmpBaud = EmbeddedData.ReadInt32(11460)
            tmpPort = TryConnectBaudRates(StaticHolder107.Execute(SingletonHolder008.Invoke()), tmpBaud)

            ' tmpPort holds the text returned above. When StringChecker rejects it, a failure was
            ' reported, so the entry is logged and setup stops here.
            If Not StringChecker.Invoke(tmpPort) Then
                Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8012))
                Return EmbeddedData.ReadInt32(11464) <> 0
            End If

            isInitialized = CByte(EmbeddedData.ReadInt32(11468)) <> 0

            If SingletonHolder0673.Execute(_mercuryComm) Then
                Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8087))

                SingletonHolder1073.Execute(_mercuryComm)
                ' Because of AndAlso, the first of these four steps that fails stops the rest of
                ' them and leaves isInitialized False.
                isInitialized = SingletonHolder1143.Execute(_mercuryComm)
                isInitialized = isInitialized AndAlso SingletonHolder1392.Execute(_mercuryComm, CUShort(EmbeddedData.ReadInt32(11472)))
                isInitialized = isInitialized AndAlso Holder068.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11476), RegionCodes))
                isInitialized = isInitialized AndAlso StaticHolder099.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11480), ReaderConfigCode), CByte(EmbeddedData.ReadInt32(11484)))
                isInitialized = isInitialized AndAlso StaticHolder099.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11488), ReaderConfigCode), CByte(EmbeddedData.ReadInt32(11492)))
                ' The steps from here to the protocol calls run whatever isInitialized is, and
                ' their results are not part of it.
                SingletonHolder1183.Execute(_mercuryComm, _baudRate)
                InstanceHolder100.Execute(_mercuryComm, _baudRate)
                AntennaSetter.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11496), Antennas), CType(EmbeddedData.ReadInt32(11500), Antennas))
                SingletonHolder135.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11504), ProtocolValue), CByte(EmbeddedData.ReadInt32(11508)), Nothing, SingletonHolder0113.Invoke(CByte(EmbeddedData.ReadInt32(11512))))
                SingletonHolder135.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11516), ProtocolValue), CByte(EmbeddedData.ReadInt32(11520)), SingletonHolder0113.Invoke(CByte(EmbeddedData.ReadInt32(11524))), Nothing)
                SingletonHolder135.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11528), ProtocolValue), CByte(EmbeddedData.ReadInt32(11532)), SingletonHolder0113.Invoke(CByte(EmbeddedData.ReadInt32(11536))), SingletonHolder0113.Invoke(CByte(EmbeddedData.ReadInt32(11540))))
                SingletonHolder135.Execute(_mercuryComm, CType(EmbeddedData.ReadInt32(11544), ProtocolValue), CByte(EmbeddedData.ReadInt32(11548)), Nothing, SingletonHolder0113.Invoke(CByte(EmbeddedData.ReadInt32(11552))))

                ' A failed sequence logs an entry and passes the comm object to
                ' SingletonHolder0893, the same call made before a reconnect.
                If Not isInitialized Then
                    Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8144))
                    SingletonHolder0893.Execute(_mercuryComm)
                End If
            End If
            Return isInitialized
        Catch ex As Exception
            Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8225))
            Return EmbeddedData.ReadInt32(11556) <> 0
        End Try
    End Function
#End Region

#Region "RSI Sign"
    Private Function ConnectRsiDevice() As Boolean
        Try
            _rsiDevice = StaticHolder113.Invoke(StaticHolder083.Execute(SingletonHolder008.Invoke()))
            Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8440))

            ' The footer, header and serial texts are sent in that order, with a
            ' SingletonHolder1243 call between each.
            Holder102.Execute(_rsiDevice, SingletonHolder1172.Invoke(SingletonHolder051.Execute(FooterLabel)))
            SingletonHolder1243.Invoke(EmbeddedData.ReadInt32(11704))
            SingletonHolder107.Execute(_rsiDevice, SingletonHolder1172.Invoke(SingletonHolder051.Execute(HeaderLabel)))
            SingletonHolder1243.Invoke(EmbeddedData.ReadInt32(11708))
            SingletonHolder0522.Execute(_rsiDevice, SingletonHolder1172.Invoke(SingletonHolder051.Execute(SerialLabel)))
        Catch ex As Exception
            Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8473))
            Return EmbeddedData.ReadInt32(11712) <> 0
        End Try
        Return EmbeddedData.ReadInt32(11716) <> 0
    End Function
#End Region

#Region "Truth Table Media Gate Outputs"
    Private Function ConfigureFeigReader() As Boolean
        Try
            ' _cprComm is passed to SingletonHolder0273 before the port is opened, so each run
            ' starts from the same call.
            SingletonHolder0273.Execute(_cprComm)

            InstanceHolder050.Execute(_cprComm, FeigPortNameGetter.Execute(SingletonHolder008.Invoke()), EmbeddedData.ReadInt32(11564), CType(EmbeddedData.ReadInt32(11568), Parity), EmbeddedData.ReadInt32(11572), CType(EmbeddedData.ReadInt32(11576), StopBits))

            If SingletonHolder1162.Execute(_cprComm) Then
                Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8312))

                ' Each table is read into the shared _readBuffer2, so every compare sees only the
                ' most recent read.
                InstanceHolder116.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11580)), CType(EmbeddedData.ReadInt32(11584), CfgLocation), _readBuffer2)
                ' A table is written only when the compare result differs from the embedded value.
                ' Each write goes to two byte and location pairs.
                If Compare(Of Byte)(_readBuffer2, ProtocolTables.CommandTableOne) <> EmbeddedData.ReadInt32(11588) Then
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11592)), CType(EmbeddedData.ReadInt32(11596), CfgLocation), ProtocolTables.CommandTableOne)
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11600)), CType(EmbeddedData.ReadInt32(11604), CfgLocation), ProtocolTables.CommandTableOne)
                End If

                InstanceHolder116.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11608)), CType(EmbeddedData.ReadInt32(11612), CfgLocation), _readBuffer2)
                If Compare(Of Byte)(_readBuffer2, ProtocolTables.CommandTableTwo) <> EmbeddedData.ReadInt32(11616) Then
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11620)), CType(EmbeddedData.ReadInt32(11624), CfgLocation), ProtocolTables.CommandTableTwo)
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11628)), CType(EmbeddedData.ReadInt32(11632), CfgLocation), ProtocolTables.CommandTableTwo)
                End If

                InstanceHolder116.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11636)), CType(EmbeddedData.ReadInt32(11640), CfgLocation), _readBuffer2)
                If Compare(Of Byte)(_readBuffer2, ProtocolTables.CommandTableThree) <> EmbeddedData.ReadInt32(11644) Then
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11648)), CType(EmbeddedData.ReadInt32(11652), CfgLocation), ProtocolTables.CommandTableThree)
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11656)), CType(EmbeddedData.ReadInt32(11660), CfgLocation), ProtocolTables.CommandTableThree)
                End If

                InstanceHolder116.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11664)), CType(EmbeddedData.ReadInt32(11668), CfgLocation), _readBuffer2)
                If Compare(Of Byte)(_readBuffer2, ProtocolTables.CommandTableFour) <> EmbeddedData.ReadInt32(11672) Then
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11676)), CType(EmbeddedData.ReadInt32(11680), CfgLocation), ProtocolTables.CommandTableFour)
                    SingletonHolder099.Execute(_cprComm, CByte(EmbeddedData.ReadInt32(11684)), CType(EmbeddedData.ReadInt32(11688), CfgLocation), ProtocolTables.CommandTableFour)
                End If
            Else
                ' The same log text is used here and in the exception path, so the list does not
                ' show which of the two happened.
                Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8367))
                Return EmbeddedData.ReadInt32(11692) <> 0
            End If
        Catch ex As Exception
            Holder022.Execute(Holder113.Execute(ResultList), EmbeddedStrings.ReadString(8367))
            Return EmbeddedData.ReadInt32(11696) <> 0
        End Try
        Return EmbeddedData.ReadInt32(11700) <> 0
    End Function
#End Region

#Region "InSight Camera"
    Private Sub DisconnectCamera()
        ' Calling this when no camera is held does nothing. Clearing the field makes a second call
        ' a no-op.
        If _camera Is Nothing Then
            Return
        End If
        SingletonHolder075.Execute(_camera)
        SingletonHolder147.Execute(_camera)
        _camera = Nothing
    End Sub

    Private Function ConnectCamera() As Boolean
        ' A previous camera is disconnected before it is replaced, so only one instance is held at
        ' a time.
        If _camera IsNot Nothing Then DisconnectCamera()
        _camera = CameraFactory.Invoke()
        Holder147.Execute(_camera, EmbeddedStrings.ReadString(8522), EmbeddedStrings.ReadString(8543), "", EmbeddedData.ReadInt32(11720) <> 0, EmbeddedData.ReadInt32(11724) <> 0)

        ' The comparison result is first mapped to 1 or 0, and that number is then compared with
        ' another embedded value.
        Return If(CInt(InstanceHolder011.Execute(_camera)) = EmbeddedData.ReadInt32(11728), 1, 0) = EmbeddedData.ReadInt32(11732)
    End Function
#End Region

#End Region
End Class
