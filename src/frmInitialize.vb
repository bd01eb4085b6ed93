' Holds the designer-side declarations for a Windows form that drives label initialization: its
' controls, its RFID reader, vision camera and database objects, and the counters and
' configuration defaults that the form's other code reads and updates. Field initializers run
' before the constructor body, so the reader objects, the transponder list and the wait form exist
' before InitializeComponent builds the controls. Dispose releases the component container before
' handing off to the base form.
Imports System.IO.Ports
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.ThingMagic.C1G2
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.FEIG.OBIDComm
Imports System.Threading
Imports AvedroRfid
Imports Cognex.InSight

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handler methods bind to their events through Handles
    ''' clauses rather than explicit AddHandler calls.
    ''' </summary>
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lsstResults As System.Windows.Forms.ListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ReaderStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TagTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' The dataset, binding source and table adapters are fields here so that code elsewhere in the
    ''' form can fill and query profile and log data through them.
    ''' </summary>
    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents ProfilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfilesTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents ProfileNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TagTypeLabel1 As System.Windows.Forms.Label
    Friend WithEvents ScanRetriesLabel1 As System.Windows.Forms.Label
    Friend WithEvents ScanTimeOutLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblTagID As System.Windows.Forms.Label
    Friend WithEvents grpData As System.Windows.Forms.GroupBox
    Friend WithEvents LabelLengthLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelSpeedLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelStopLabel1 As System.Windows.Forms.Label
    Friend WithEvents txtRollNum As System.Windows.Forms.TextBox
    Friend WithEvents txtSourceRoll As System.Windows.Forms.TextBox
    Friend WithEvents txtBatchCount As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents ReadPowerLabel1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTotalTags As System.Windows.Forms.Label
    Friend WithEvents lblPFailed As System.Windows.Forms.Label
    Friend WithEvents lblBadCount As System.Windows.Forms.Label
    Friend WithEvents lblGoodCount As System.Windows.Forms.Label
    Friend WithEvents LogTableTableAdapter1 As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlBatchDetails As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BlockDataTextBox As System.Windows.Forms.TextBox

#Region "variables"
    ''' <summary>
    ''' Created when the form is constructed, so the object exists even if the reader is never used.
    ''' </summary>
    Private _mercuryComm As New MercuryComm()

    Dim _readPower As UShort = &H2204

    Dim _isMercuryMode As Boolean = True
    Dim _currentTag As C1G2.RFIDTag
    Dim _tagData As TagData = Nothing
    Dim _tagId As String = Nothing
    ''' <summary>
    ''' A bound of 0 To &amp;HE gives 15 bytes, and 0 To &amp;H1 below gives 2 bytes; indexes
    ''' outside these ranges raise IndexOutOfRangeException.
    ''' </summary>
    Dim _configBuffer(0 To &HE) As Byte
    ''' <summary>
    ''' Declared without a size, so it stays Nothing until code assigns an array.
    ''' </summary>
    Dim _responseBuffer() As Byte
    Dim _expectedBuffer(0 To &H1) As Byte

    Private _currentState As Singletons.ProtocolTables.ProtocolCode
    Private _expectedEpc As String
    Private _loadStopwatch As Stopwatch
    Private _batchStopwatch As Stopwatch
    ''' <summary>
    ''' In VB, assigning Nothing to a Date gives Date.MinValue rather than a null, so comparisons
    ''' against this field stay valid before the first read.
    ''' </summary>
    Private _lastReadTime As Date = Nothing

    ''' <summary>
    ''' These three flags all start False, meaning no error has been shown, the form is not paused
    ''' and no limit has been hit.
    ''' </summary>
    Private _errorShown As Boolean = False
    Private _isPaused As Boolean = False
    Private _limitReached As Boolean = False
    Private _rsiDevice As RSIDevice
    '--------------------------readers used with Mercury module------------------------------------------------
    Private _cprComm As New CPRComm            'RFID tag initiation reader
    ''' <summary>
    ''' Starts as an empty list and is allocated once with the form.
    ''' </summary>
    Private _transponders As New List(Of ISOTransponderData)
    ''' <summary>
    ''' Built eagerly with its two constructor arguments, so it can be shown without first being
    ''' created.
    ''' </summary>
    Private _waitForm As New frmWait("Init", 1.0)

    '-------------------------------------------------------------
    Private _serialData As String = ""
    ''' <summary>
    ''' Pass and fail tallies start at the Integer default of 0.
    ''' </summary>
    Private _passedCount As Integer
    Private _failedCount As Integer
    Private _settingNumber3 As Integer
    ''' <summary>
    ''' Hex literals are ordinary integers: &amp;H5 is 5 retries, &amp;H1F4 is 500, &amp;H1770 is
    ''' 6000 and &amp;H1D is 29.
    ''' </summary>
    Private _readCount As Integer = &H0
    Private _retryCount As Integer = &H5
    Private _profileName As String
    Private _scanRetries As Integer = &H0
    Private _readTimeout As Integer = &H1F4         'default is 500
    Private _maxReads As Integer = &H1770
    Private _dataOffset As Integer = &H0
    Private _blockCount As Integer = &H0
    Private _isDataRequired As Boolean = False
    Private _lockBlocksEnabled As Boolean = False
    ''' <summary>
    ''' &amp;H1B evaluates to 27.
    ''' </summary>
    Private _settingNumber11 As Integer = &H1B
    Private _delayMs As Integer = &H1D

#End Region
#Region "Database"
    Dim _database As DBManager
#End Region

    ''' <summary>
    ''' The device, tag, job and proof fields stay Nothing until assigned, so code must check for
    ''' Nothing before using them.
    ''' </summary>
    Dim _avedroDevice As Avedro = Nothing
    Dim _aspTag As LORRATORTag = Nothing
    Dim _zalbeNexTag As Singletons.ZalbeNexTag = Nothing
    Dim _jobName As String = Nothing
    Dim _proofData As iProofData = Nothing

    '---------------------reader used with Dataman and ID module---------------------
    Dim _frameBuffer() As Byte = New Byte() {&H1, &H2, &H3, &H4}
    Dim _cameraDevice As CvsInSight
    ''' <summary>
    ''' Seven standard serial rates in ascending order, from 9600 to 460800; Protected lets derived
    ''' forms read the list.
    ''' </summary>
    Protected BaudRateList As New List(Of Integer)(New Integer() {9600, 19200, 38400, 57600, 115200, 230400, 460800})

    ''' <summary>
    ''' Control creation and layout are delegated entirely to InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, which is the case for an
        ' explicit Dispose call but not for finalization.
        If disposing Then
            If _components IsNot Nothing Then
                _components.Dispose()
            End If
        End If
        ' The base form is disposed on every path, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

End Class
