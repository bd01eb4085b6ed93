' Provides a single reusable form for verifying tag reads against a selected label profile, with a
' results list, pass/fail/total counters, a roll quantity and start/pause buttons. It keeps
' connection and tag state for both a Mercury reader and a FEIG reader, plus run flags, timers and
' counters. All of these fields are seeded at construction from values read out of
' Singletons.EmbeddedData, so that store must be usable before the form is created. Callers get
' the form through Instance, and the constructor fills the baud rate list before calling
' InitializeControls.
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.FEIG.OBIDComm

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReadVerify
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents lsstResults As System.Windows.Forms.ListBox
    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents ProfilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfilesTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents ProfileNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelLengthLabel1 As System.Windows.Forms.Label
    Friend WithEvents TagTypeLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelStopLabel1 As System.Windows.Forms.Label
    Friend WithEvents LabelSpeedLabel1 As System.Windows.Forms.Label
    Friend WithEvents ReadPowerLabel1 As System.Windows.Forms.Label
    Friend WithEvents ScanTimeOutLabel1 As System.Windows.Forms.Label
    Friend WithEvents ScanRetriesLabel1 As System.Windows.Forms.Label
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalTags As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPassed As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFailed As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPFailed As System.Windows.Forms.Label
    Friend WithEvents txtRollQty As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVerificationName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents LogTableTableAdapter1 As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents lblTagID As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProcessStatus As System.Windows.Forms.ToolStripStatusLabel

    Private Shared _instance As frmReadVerify

    Public Shared ReadOnly Property Instance As frmReadVerify
        Get
            ' A closed or disposed form is replaced with a new one, so reopening after a close
            ' starts from freshly initialized fields and counters instead of throwing
            ' ObjectDisposedException.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmReadVerify
            Return _instance
        End Get
    End Property

#Region " Fields "

#Region " Reader Fields"

    Protected BaudRateList As List(Of Integer)
    Dim _mercuryReader As New NorthernApex.RFID.ThingMagic.MercuryComm
    ''' <summary>
    ''' CUShort throws OverflowException if the stored value falls outside 0 to 65535, which would
    ''' make form construction fail.
    ''' </summary>
    Dim _readPower As UShort = CUShort(Singletons.EmbeddedData.ReadInt32(22572))
    Dim _currentTag As NorthernApex.RFID.ThingMagic.C1G2.RFIDTag
    ''' <summary>
    ''' Any nonzero stored value selects True; only zero gives False.
    ''' </summary>
    Dim _isMercuryMode As Boolean = (Singletons.EmbeddedData.ReadInt32(22576) <> 0)
    Dim _tagId As String = Nothing
    Dim _feigReader As New NorthernApex.RFID.FEIG.CPRComm
    ''' <summary>
    ''' VB array bounds are upper indices, so subtracting one gives a buffer of exactly the stored
    ''' length; a stored length of zero yields an empty array.
    ''' </summary>
    Dim _feigConfigBuffer As Byte() = New Byte(Singletons.EmbeddedData.ReadInt32(22580) - 1) {}
    Dim _rsiDevice As RSIDevice
    Dim _transponderList As New List(Of OBIDComm.ISOTransponderData)
    Dim _currentReadMode As Singletons.ProtocolTables.ProtocolCode

#End Region

#Region " General Fields"

    ''' <summary>
    ''' The three run-state flags follow the same nonzero-means-True rule as the mode flag.
    ''' </summary>
    Dim _cancelRequested As Boolean = (Singletons.EmbeddedData.ReadInt32(22584) <> 0)
    Dim _finished As Boolean = (Singletons.EmbeddedData.ReadInt32(22588) <> 0)
    Dim _isComplete As Boolean = (Singletons.EmbeddedData.ReadInt32(22592) <> 0)
    Dim _lastTagId As String
    ''' <summary>
    ''' The wait form is built eagerly with every new instance of this form, even if it is never
    ''' shown.
    ''' </summary>
    Dim _waitForm As New frmWait(Singletons.EmbeddedStrings.ReadString(8554), Singletons.EmbeddedData.ReadDouble(22596))
    Dim _elapsedTimer As Stopwatch
    Dim _scanTimer As Stopwatch
    Dim _logMessage As String = ""
    Dim _delayMs As Integer
    ''' <summary>
    ''' The counters are seeded from stored values rather than literal zeros, so a new instance from
    ''' Instance starts from those values.
    ''' </summary>
    Dim _expectedCount As Integer = Singletons.EmbeddedData.ReadInt32(22604)
    Dim _failureCount As Integer = Singletons.EmbeddedData.ReadInt32(22608)
    Dim _retryCount As Integer = Singletons.EmbeddedData.ReadInt32(22612)
    Dim _failedCount As Integer = Singletons.EmbeddedData.ReadInt32(22616)
    Dim _passedCount As Integer = Singletons.EmbeddedData.ReadInt32(22620)
    Dim _labelLength As Integer = Singletons.EmbeddedData.ReadInt32(22624)
    Dim _deadline As New DateTime

#End Region

#End Region

    Public Sub New()
        ' The array gets exactly the stored count of elements, all starting at zero.
        Dim baudRates As Integer() = New Integer(Singletons.EmbeddedData.ReadInt32(22628) - 1) {}
        ' Each line reads an index and then a value. An index outside the array throws
        ' IndexOutOfRangeException. A repeated index overwrites the earlier value, and any slot
        ' never assigned stays 0 and still ends up in the list.
        baudRates(Singletons.EmbeddedData.ReadInt32(22632)) = Singletons.EmbeddedData.ReadInt32(22636)
        baudRates(Singletons.EmbeddedData.ReadInt32(22640)) = Singletons.EmbeddedData.ReadInt32(22644)
        baudRates(Singletons.EmbeddedData.ReadInt32(22648)) = Singletons.EmbeddedData.ReadInt32(22652)
        baudRates(Singletons.EmbeddedData.ReadInt32(22656)) = Singletons.EmbeddedData.ReadInt32(22660)
        baudRates(Singletons.EmbeddedData.ReadInt32(22664)) = Singletons.EmbeddedData.ReadInt32(22668)
        baudRates(Singletons.EmbeddedData.ReadInt32(22672)) = Singletons.EmbeddedData.ReadInt32(22676)
        baudRates(Singletons.EmbeddedData.ReadInt32(22680)) = Singletons.EmbeddedData.ReadInt32(22684)
        ' The list is built from the array's current contents, so later changes to the list do not
        ' affect the array.
        Me.BaudRateList = New List(Of Integer)(baudRates)
        ' Runs after all field initializers and after BaudRateList is filled, so control setup can
        ' rely on both.
        InitializeControls()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not during finalization.
        If disposing Then
            If (Not _components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths so its window handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
