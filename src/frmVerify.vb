' Declares the controls and state of a form for checking RFID tags against a chosen profile, with
' counters for passed and failed labels and for each failure reason. Callers reach the form
' through the shared Instance property, which returns one live instance and builds a new one once
' the previous one has been disposed. Communication objects, buffers, stopwatches and settings are
' instance fields. Several of them are seeded from embedded data by field initializers, which run
' before InitializeComponent in the constructor. Dispose releases the designer component container
' and then defers to the base form.
Imports NorthernApex.RFID
Imports NorthernApex.RFID.FEIG
Imports System.IO.Ports
Imports NorthernApex.RFID.FEIG.OBIDComm
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVerify
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets handler methods elsewhere in the partial class attach to
    ''' their events with Handles clauses.
    ''' </summary>
    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents ProfilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfilesTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents ProfileNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TagTypeLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelLengthLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelSpeedLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelStopLabel1 As System.Windows.Forms.Label
    Friend WithEvents ScanRetriesLabel1 As System.Windows.Forms.Label
    Friend WithEvents ScanTimeOutLabel1 As System.Windows.Forms.Label
    Friend WithEvents ReadPowerLabel1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lblPassed As System.Windows.Forms.Label
    Friend WithEvents lblFailed As System.Windows.Forms.Label
    Friend WithEvents lblPFailed As System.Windows.Forms.Label
    Friend WithEvents lblTotalTags As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRollQty As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblNotinDB As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblBadTag As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNoReadData As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblBadVerification As System.Windows.Forms.Label
    Friend WithEvents txtVerificationName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LogTableTableAdapter1 As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TagDetailDS As LabelInitializer.TagDetailDS

#Region "Declearing Varible"
    Private _cprComm As New CPRComm
    Private _tagList As New List(Of ISOTransponderData)
    ''' <summary>
    ''' VB array bounds are inclusive, so subtracting one makes the buffer length equal the embedded
    ''' value. For example, a value of 256 gives indices 0 to 255.
    ''' </summary>
    Private _readBuffer As Byte() = New Byte(Singletons.EmbeddedData.ReadInt32(26672) - 1) {}
    Private _rsiDevice As RSIDevice
    ''' <summary>
    ''' The wait form is built in a field initializer, so every new frmVerify creates its own
    ''' frmWait before its own controls exist.
    ''' </summary>
    Private _waitForm As frmWait = New frmWait(Singletons.EmbeddedStrings.ReadString(8554), Singletons.EmbeddedData.ReadDouble(26676))
    Private _responseBuffer As Byte()
    Private _systemInfo As ISOSystemInfo = Nothing
    Private _storedId As Byte()
    Private _activeSession As Singletons.ProtocolTables.ProtocolCode
    ''' <summary>
    ''' Assigning Nothing to a DateTime yields DateTime.MinValue, not a null reference.
    ''' </summary>
    Private _lastScanTime As DateTime = Nothing
    ''' <summary>
    ''' Each flag is True when its embedded integer is nonzero and False when it is zero.
    ''' </summary>
    Private _stopRequested As Boolean = Singletons.EmbeddedData.ReadInt32(26684) <> 0
    Private _isPaused As Boolean = Singletons.EmbeddedData.ReadInt32(26688) <> 0
    Private _limitReached As Boolean = Singletons.EmbeddedData.ReadInt32(26692) <> 0
    Private _pendingTagText As String = ""
    Private _scanStopwatch As Stopwatch
    Private _pauseStopwatch As Stopwatch
    Private _lastTagUid As String
    ''' <summary>
    ''' These counters are not initialized explicitly, so they start at zero for each new instance.
    ''' </summary>
    Private _failuresInRow As Integer
    Private _passedLabels As Integer
    Private _failedLabels As Integer
    Private _noAnswerCount As Integer
    Private _notInDatabaseCount As Integer
    Private _noReadCount As Integer
    Private _failedVerificationCount As Integer
    Private _passedCount As Integer
    Private _profileName As String
    Private _readPowerValue As Integer = Singletons.EmbeddedData.ReadInt32(26696)
    Private _scanSpeedValue As Integer = Singletons.EmbeddedData.ReadInt32(26700)
    Private _rollQuantity As Integer = Singletons.EmbeddedData.ReadInt32(26704)
    ''' <summary>
    ''' CByte throws an OverflowException if the embedded value falls outside 0 to 255.
    ''' </summary>
    Private _tagTypeCode As Byte = CByte(Singletons.EmbeddedData.ReadInt32(26708))
    Private _scanTimeout As Integer = Singletons.EmbeddedData.ReadInt32(26712)
    Private _delayMs As Integer = Singletons.EmbeddedData.ReadInt32(26716)
    Private _commandBuilder As New SqlCommandBuilder
    Private _avedroDevice As Avedro = Nothing
    Private _zalbeNexTag As Singletons.ZalbeNexTag = Nothing
    Private _rawResultWords() As UInteger = Nothing
#End Region

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent is called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds the shared form instance. It stays Nothing until Instance is first read.
    ''' </summary>
    Private Shared _instance As frmVerify

    Public Shared ReadOnly Property Instance As frmVerify
        Get
            ' A disposed form cannot be shown again, so the property replaces it with a fresh
            ' instance. That instance starts with reset counters and re-read embedded settings.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmVerify
            Return _instance
        End Get
    End Property

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. On a finalizer call
        ' (disposing False) they may already have been collected.
        If disposing Then
            If _components IsNot Nothing Then
                _components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form's window handle and controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
