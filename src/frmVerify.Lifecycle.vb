' Ties the verification window's lifetime to the resources it shares with the rest of the class.
' On load it fills the profiles table and decides whether confirmation starts enabled. On closing
' it asks any running verification to stop, gives control back to the main window, and releases
' the serial link and the wait dialog. The fields hold the designer-created data set, table
' adapters and controls that the other parts of the class work with.
Imports NorthernApex.RFID.FEIG
Imports AvedroRfid
Imports NorthernApex.RFID.Common
Imports NorthernApex.RFID.ThingMagic
Partial Public Class frmVerify
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed data set shared by both table adapters; OnLoad fills its Profiles table through
    ''' ProfilesAdapter.
    ''' </summary>
    Friend WithEvents LabelsData As LabelInitializer.LabelsDBDataSet
    Friend WithEvents ProfilesAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents PrinterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TagTypeLabel As System.Windows.Forms.Label
    Friend WithEvents LabelLengthLabel As System.Windows.Forms.Label
    Friend WithEvents LabelSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents LabelStopLabel As System.Windows.Forms.Label
    Friend WithEvents ScanRetriesLabel As System.Windows.Forms.Label
    Friend WithEvents ScanTimeOutLabel As System.Windows.Forms.Label
    Friend WithEvents ReadPowerLabel As System.Windows.Forms.Label
    Friend WithEvents TagListBox As System.Windows.Forms.ListBox
    Friend WithEvents PauseButton As System.Windows.Forms.Button
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents LabelCountLabel As System.Windows.Forms.Label
    Friend WithEvents FailedLabel As System.Windows.Forms.Label
    Friend WithEvents ElapsedLabel As System.Windows.Forms.Label
    Friend WithEvents TotalTagsLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionOneLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionFiveLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionSixLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionSevenLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionTwoLabel As System.Windows.Forms.Label
    Friend WithEvents ProfileNameBox As System.Windows.Forms.TextBox
    Friend WithEvents CaptionNineLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionEightLabel As System.Windows.Forms.Label
    Friend WithEvents BadTagLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionThreeLabel As System.Windows.Forms.Label
    Friend WithEvents NoReadDataLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionFourLabel As System.Windows.Forms.Label
    Friend WithEvents BadVerificationLabel As System.Windows.Forms.Label
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents CaptionTenLabel As System.Windows.Forms.Label
    Friend WithEvents LogTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents CaptionElevenLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents PrimaryPanel As System.Windows.Forms.Panel
    Friend WithEvents SecondaryPanel As System.Windows.Forms.Panel
    Friend WithEvents TagDetailData As LabelInitializer.TagDetailDS

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        ' The base call raises FormClosing for subscribers before the cleanup below runs.
        MyBase.OnFormClosing(e)

        ' This window reads with the FEIG reader only and adds no ThingMagic handler, so none is removed.
        'RemoveHandler ThingMagicRFIDData.InventoryFinished, AddressOf ThingMagicRFIDData_InventoryFinished
        'RemoveHandler ThingMagicRFIDData.InventoryTagFound, AddressOf ThingMagicRFIDData_InventoryTagFound
        'RemoveHandler ThingMagicRFIDData.WriteFinished, AddressOf ThingMagicRFIDData_WriteFinished
        'RemoveHandler ThingMagicRFIDData.WriteFailed, AddressOf ThingMagicRFIDData_WriteFailed
        ' A running verification ends at its next pass.
        _stopRequested = True
        ' Hands the main window's action entries back to the user now that this window is closing.
        My.Forms.frmMain.EnableActionEntries()

        ' _cprComm may never have been created, so it is checked for Nothing before IsOpen is
        ' read, and Close is called only on a port that is still open.
        If Not (_cprComm Is Nothing) Then
            If _cprComm.IsOpen Then
                _cprComm.Close()
            End If
        End If
        ' This is disposed without a check, so _waitForm must already exist by the time the form
        ' closes.
        _waitForm.Dispose()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Profiles must be filled before the count check below, or that check would always see an
        ' empty table.
        Me.ProfilesAdapter.Fill(Me.LabelsData.Profiles)
        ' SMT is the enum's first member, so its value is 0 and ConfirmButton is turned on only
        ' when the fill returned no profile rows; otherwise the button keeps its designer state.
        If Me.LabelsData.Profiles.Count = ProfileIDs.SMT Then
            ConfirmButton.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The single member SMT takes the implicit value 0 and is used only as the number compared
    ''' with the profile count in OnLoad.
    ''' </summary>
    Private Enum ProfileIDs
        SMT
    End Enum
End Class
