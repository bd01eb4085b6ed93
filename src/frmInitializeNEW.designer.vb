<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents _startButton As Button
    Friend WithEvents _resultsListBox As ListBox
    Friend WithEvents _statusStrip As StatusStrip
    Friend WithEvents _readerStatusLabel As ToolStripStatusLabel
    Friend WithEvents _tagTimer As Timer
    Friend WithEvents _labelsDataSet As LabelsDBDataSet
    Friend WithEvents _profilesBindingSource As BindingSource
    Friend WithEvents _profilesTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents _profileNameComboBox As ComboBox
    Friend WithEvents _tagTypeLabel As Label
    Friend WithEvents _scanRetriesLabel As Label
    Friend WithEvents _scanTimeOutLabel As Label
    Friend WithEvents _tagIdLabel As Label
    Friend WithEvents _dataGroupBox As GroupBox
    Friend WithEvents _labelLengthLabel As Label
    Friend WithEvents _labelSpeedLabel As Label
    Friend WithEvents _labelStopLabel As Label
    Friend WithEvents _rollNumTextBox As TextBox
    Friend WithEvents _sourceRollTextBox As TextBox
    Friend WithEvents _batchCountTextBox As TextBox
    Friend WithEvents _firstLabel As Label
    Friend WithEvents _secondLabel As Label
    Friend WithEvents _fifthLabel As Label
    Friend WithEvents _pauseButton As Button
    Friend WithEvents _sixthLabel As Label
    Friend WithEvents _orderNumberTextBox As TextBox
    Friend WithEvents _readPowerLabel As Label
    Friend WithEvents _seventhLabel As Label
    Friend WithEvents _eighthLabel As Label
    Friend WithEvents _ninthLabel As Label
    Friend WithEvents _tenthLabel As Label
    Friend WithEvents _totalTagsLabel As Label
    Friend WithEvents _failedLabel As Label
    Friend WithEvents _badCountLabel As Label
    Friend WithEvents _goodCountLabel As Label
    Friend WithEvents _logTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents _thirdLabel As Label
    Friend WithEvents _timeLabel As Label
    Friend WithEvents _firstPanel As Panel
    Friend WithEvents _batchDetailsPanel As Panel
    Friend WithEvents _thirdPanel As Panel
    Friend WithEvents _blockDataTextBox As TextBox
    Friend WithEvents _insightPictureBox As PictureBox

    Private _mercuryComm As New NorthernApex.RFID.ThingMagic.MercuryComm()
    Private _readPower As UShort = CUShort(Singletons.EmbeddedData.ReadInt32(13948))
    Private _currentTag As NorthernApex.RFID.ThingMagic.C1G2.RFIDTag
    Private _isMercuryMode As Boolean = Singletons.EmbeddedData.ReadInt32(13952) <> 0
    Private _tagData As TagData = Nothing
    Private _currentTagDataHf As TagDataHF = Nothing
    Private _tagId As String = Nothing
    Private _settings As Singletons.LabelCounter
    Private _configBuffer As Byte() = New Byte(Singletons.EmbeddedData.ReadInt32(13956) - 1) {}
    Private _readBuffer As Byte()
    Private _blockBuffer As Byte() = New Byte(Singletons.EmbeddedData.ReadInt32(13960) - 1) {}
    Private _pendingLabel As String
    Private _scanStopwatch As System.Diagnostics.Stopwatch
    Private _batchStopwatch As System.Diagnostics.Stopwatch
    Private _lastUpdateTime As DateTime = Nothing
    Private _initDone As Boolean = Singletons.EmbeddedData.ReadInt32(13964) <> 0
    Private _isPaused As Boolean = Singletons.EmbeddedData.ReadInt32(13968) <> 0
    Private _limitReached As Boolean = Singletons.EmbeddedData.ReadInt32(13972) <> 0
    Private _rsiDevice As RSIDevice
    Private _cprComm As New NorthernApex.RFID.FEIG.CPRComm()
    Private _transponders As New List(Of NorthernApex.RFID.FEIG.OBIDComm.ISOTransponderData)()
    Private _waitForm As New frmWait(Singletons.EmbeddedStrings.ReadString(8554), Singletons.EmbeddedData.ReadDouble(13976))
    Private _serialData As String = ""
    Private _isDataRequired As Boolean = Singletons.EmbeddedData.ReadInt32(13984) <> 0
    Private _lockBlocksEnabled As Boolean = Singletons.EmbeddedData.ReadInt32(13988) <> 0
    Private _lockBlockIds As String()
    Private _delayMs As Integer = Singletons.EmbeddedData.ReadInt32(13992)
    Private _dbManager As DBManager
    Private _avedroDevice As Avedro = Nothing
    Private _aspTag As LORRATORTag = Nothing
    Private _zalbeNexTag As Singletons.ZalbeNexTag = Nothing
    Private _jobName As String = Nothing
    Private _proofData As iProofData = Nothing
    Private _initCommandBytes As Byte()
    Private _camera As Cognex.InSight.CvsInSight
    Private _labelCodeToolName As String = Nothing
    Private _sessionToken As String = Nothing
    Protected BaudRateList As List(Of Integer)

    Public Sub New()
        Dim commandBytes As Byte() = New Byte(Singletons.EmbeddedData.ReadInt32(13996) - 1) {}
        commandBytes(Singletons.EmbeddedData.ReadInt32(14000)) = CByte(Singletons.EmbeddedData.ReadInt32(14004))
        commandBytes(Singletons.EmbeddedData.ReadInt32(14008)) = CByte(Singletons.EmbeddedData.ReadInt32(14012))
        commandBytes(Singletons.EmbeddedData.ReadInt32(14016)) = CByte(Singletons.EmbeddedData.ReadInt32(14020))
        commandBytes(Singletons.EmbeddedData.ReadInt32(14024)) = CByte(Singletons.EmbeddedData.ReadInt32(14028))
        _initCommandBytes = commandBytes

        Dim baudRates As Integer() = New Integer(Singletons.EmbeddedData.ReadInt32(14032) - 1) {}
        baudRates(Singletons.EmbeddedData.ReadInt32(14036)) = Singletons.EmbeddedData.ReadInt32(14040)
        baudRates(Singletons.EmbeddedData.ReadInt32(14044)) = Singletons.EmbeddedData.ReadInt32(14048)
        baudRates(Singletons.EmbeddedData.ReadInt32(14052)) = Singletons.EmbeddedData.ReadInt32(14056)
        baudRates(Singletons.EmbeddedData.ReadInt32(14060)) = Singletons.EmbeddedData.ReadInt32(14064)
        baudRates(Singletons.EmbeddedData.ReadInt32(14068)) = Singletons.EmbeddedData.ReadInt32(14072)
        baudRates(Singletons.EmbeddedData.ReadInt32(14076)) = Singletons.EmbeddedData.ReadInt32(14080)
        baudRates(Singletons.EmbeddedData.ReadInt32(14084)) = Singletons.EmbeddedData.ReadInt32(14088)
        BaudRateList = New List(Of Integer)(baudRates)

        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
