' Fills the profiles table of LabelsData through ProfilesAdapter on load, and shows a wait form
' while the form's enabled state is switched. On closing it sets the enabled state of the main
' form's tool buttons and menu items, then releases the camera, database and both reader
' connections. Every flag, threshold and step in these methods is read from EmbeddedData.ReadInt32
' rather than written inline. Decode rewrites a copy of a byte array from its end backward and
' stores a completed result in InputBytes, while the two counter methods keep _failedCount,
' _passedCount and _retryCount in step with their labels.
Imports System.Media
Imports System.Threading
Imports NorthernApex.RFID.ThingMagic
Imports AvedroRfid
Imports System.Drawing.Printing
Imports NorthernApex.RFID.FEIG
Imports Singletons

Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form

    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents LabelList As System.Windows.Forms.ListBox
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Filled by ProfilesAdapter in OnLoad; its profiles table row count decides whether
    ''' CancelButton's enabled state is changed.
    ''' </summary>
    Friend WithEvents LabelsData As LabelsDBDataSet
    Friend WithEvents ProfilesAdapter As LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents CategoryBox As System.Windows.Forms.ComboBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ModelLabel As System.Windows.Forms.Label
    Friend WithEvents SerialLabel As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents BarcodeLabel As System.Windows.Forms.Label
    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents CountLabel2 As System.Windows.Forms.Label
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents MaterialLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents AverageLabel As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents LogAdapter As LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents ElapsedLabel As System.Windows.Forms.Label
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolsPanel As System.Windows.Forms.Panel
    Friend WithEvents InputTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The base handler runs first, and then the main form's controls are updated before any device
    ''' is released.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        MyBase.OnFormClosing(e)
        ' Each of the four tool buttons and four menu items on frmMain gets its own stored flag,
        ' and a nonzero value means true.
        ToolStripButtonEnabledSetter.Invoke(My.Forms.frmMain.VerificationToolButton, EmbeddedData.ReadInt32(7456) <> 0)
        ToolStripButtonEnabledSetter.Invoke(My.Forms.frmMain.InitializationToolButton, EmbeddedData.ReadInt32(7460) <> 0)
        ToolStripButtonEnabledSetter.Invoke(My.Forms.frmMain.RoVerificationToolButton, EmbeddedData.ReadInt32(7464) <> 0)
        ToolStripButtonEnabledSetter.Invoke(My.Forms.frmMain.TagReadToolButton, EmbeddedData.ReadInt32(7468) <> 0)
        MenuItemEnabledSetter.Invoke(My.Forms.frmMain.VerificationMenuItem, EmbeddedData.ReadInt32(7472) <> 0)
        MenuItemEnabledSetter.Invoke(My.Forms.frmMain.InitializationMenuItem, EmbeddedData.ReadInt32(7476) <> 0)
        MenuItemEnabledSetter.Invoke(My.Forms.frmMain.ReadOnlyVerificationMenuItem, EmbeddedData.ReadInt32(7480) <> 0)
        MenuItemEnabledSetter.Invoke(My.Forms.frmMain.TagReadMenuItem, EmbeddedData.ReadInt32(7484) <> 0)

        ' The camera is disconnected before it is disposed, so the disconnect call never runs on a
        ' disposed object.
        If _cameraDevice IsNot Nothing Then
            CameraDisconnector.Invoke(_cameraDevice)
            CameraDisposer.Invoke(_cameraDevice)
        End If
        ' The database is closed only when the open check succeeds, which avoids closing a
        ' connection twice.
        If _database IsNot Nothing Then
            If DatabaseOpenChecker.Invoke(_database) Then
                ConnectionCloser.Invoke(_database)
            End If
        End If
        ' The FEIG and Mercury readers are each closed only when their connection check reports
        ' them as connected.
        If _cprComm IsNot Nothing Then
            If FeigConnectionChecker.Invoke(_cprComm) Then
                FeigReaderDisconnector.Invoke(_cprComm)
            End If
        End If
        If _mercuryComm IsNot Nothing Then
            If MercuryConnectionChecker.Invoke(_mercuryComm) Then
                MercuryReaderCloser.Invoke(_mercuryComm)
            End If
        End If
        ' _waitForm is disposed last, after every device has been released.
        ComponentDisposer.Invoke(_waitForm)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        Dim returnVal As Integer = ProfilesTableFiller.Invoke(ProfilesAdapter, DataSetProfilesReader.Invoke(LabelsData))
        ' CancelButton's enabled state is changed only when the loaded profile count equals the
        ' stored value; otherwise it keeps its designer state.
        If ProfilesTableCountReader.Invoke(DataSetProfilesReader.Invoke(LabelsData)) = EmbeddedData.ReadInt32(7488) Then
            ControlEnabledSetter.Invoke(CancelButton, EmbeddedData.ReadInt32(7492) <> 0)
        End If

        ' Me's enabled state is set from one stored flag before _waitForm is shown and refreshed,
        ' and from a second flag before it is hidden.
        ControlEnabledSetter.Invoke(Me, EmbeddedData.ReadInt32(7496) <> 0)
        ControlShower.Invoke(_waitForm)
        ControlRefresher.Invoke(_waitForm)
        ControlEnabledSetter.Invoke(Me, EmbeddedData.ReadInt32(7500) <> 0)
        ControlHider.Invoke(_waitForm)
    End Sub

    ''' <summary>
    ''' Returns Nothing for a null array, and also when the backward scan ends without its done flag
    ''' being set, in which case InputBytes is left unchanged.
    ''' </summary>
    Private Function Decode(ByVal bytes As Byte(), ByVal startIndex As Integer) As Byte()
        If bytes Is Nothing Then
            Return Nothing
        End If
        ' The buffer size is the input length adjusted by two stored values, and the copy below
        ' writes bytes.Length bytes into it.
        Dim buffer As Byte() = New Byte(bytes.Length - EmbeddedData.ReadInt32(7504) + EmbeddedData.ReadInt32(7508) - 1) {}
        Dim done As Boolean
        Dim i As Integer = bytes.Length - EmbeddedData.ReadInt32(7512)
        Dim j As Integer = startIndex
        done = (EmbeddedData.ReadInt32(7516) And &HFF) <> 0
        ArrayRangeCopier.Invoke(bytes, EmbeddedData.ReadInt32(7520), buffer, EmbeddedData.ReadInt32(7524), bytes.Length)

        ' The scan walks from the stored offset before the end of the array toward startIndex and
        ' never goes below startIndex.
        While i >= j AndAlso Not done
            ' A byte below the stored threshold is raised by a stored amount and sets done, which
            ' ends the scan. A byte at or above the threshold is overwritten with a stored byte,
            ' and the index moves back by a stored step.
            If buffer(i) < EmbeddedData.ReadInt32(7528) Then
                buffer(i) = CByte(buffer(i) + EmbeddedData.ReadInt32(7532))
                done = (EmbeddedData.ReadInt32(7536) And &HFF) <> 0
            Else
                buffer(i) = CByte(EmbeddedData.ReadInt32(7540) And &HFF)
                i -= EmbeddedData.ReadInt32(7544)
            End If
        End While

        If Not done Then Return Nothing

        ' InputBytes is assigned only on a completed scan, so it shares this buffer with the
        ' caller.
        InputBytes = buffer

        Return buffer
    End Function

    ''' <summary>
    ''' Adds a stored step to _failedCount and shows the new total on MessageLabel.
    ''' </summary>
    Private Sub IncrementFailedCount()
        _failedCount += EmbeddedData.ReadInt32(7548)
        LabelTextSetter.Invoke(MessageLabel, IntegerToStringConverter.Invoke(_failedCount))
        ' Unlike IncrementPassedCount, this adds to _retryCount instead of resetting it.
        _retryCount += EmbeddedData.ReadInt32(7552)
    End Sub

    ''' <summary>
    ''' Adds a stored step to _passedCount and shows the new total on ProgressLabel, then sets
    ''' _retryCount back to a stored value so the next item starts with a fresh retry count.
    ''' </summary>
    Private Sub IncrementPassedCount()
        _passedCount += EmbeddedData.ReadInt32(7556)
        LabelTextSetter.Invoke(ProgressLabel, IntegerToStringConverter.Invoke(_passedCount))
        _retryCount = EmbeddedData.ReadInt32(7560)
    End Sub

End Class
