' Scans for RFID tags through a serial reader and counts how often each tag UID is seen in a list
' view. Clicking Read shows a wait form, connects to the reader and checks that its four
' configuration blocks match the expected tables. It then switches the controls into scanning mode
' and polls on the UI thread until mStopScanning becomes True, which Stop and form closing set.
' Closing the form also re-enables the main window's action entries and closes the reader
' connection.
Imports NorthernApex
Imports NorthernApex.Utility
Imports Singletons

Public Class frmTagRead
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reader connection used by setup, polling and closing; it is reopened each time a scan
    ''' starts.
    ''' </summary>
    Private mPRComm As New NorthernApex.RFID.FEIG.CPRComm
    ''' <summary>
    ''' Each Inventory call fills this list, and only its first entry is read.
    ''' </summary>
    Private mTagList As New List(Of NorthernApex.RFID.FEIG.OBIDComm.ISOTransponderData)
    ''' <summary>
    ''' 14-byte buffer (indexes 0 to 13) that receives each configuration block read from RAM before
    ''' it is compared.
    ''' </summary>
    Private mConfigBuffer(13) As Byte
    Private mCurrentTagType As ProtocolTables.ProtocolCode
    ''' <summary>
    ''' ReadTags checks this at the end of each pass, and True ends its loop.
    ''' </summary>
    Private mStopScanning As Boolean = False

    Private Shared _instance As frmTagRead

    Public Shared ReadOnly Property Instance As frmTagRead
        Get
            ' Builds a new form when none exists or the last one was closed and disposed, so
            ' callers never get a disposed instance.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmTagRead
            Return _instance
        End Get
    End Property

    Public Sub New()
        Me.InitializeComponent()
        ' Read starts on top, and the click handlers later swap which of Read and Stop is in
        ' front.
        Me.ReadButton.BringToFront()
    End Sub


    Private Sub frmTagRead_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The ReadTags loop may still be running when the form closes, so this ends it on its next
        ' check.
        mStopScanning = True
        ' Restore the main window's action entries
        My.Forms.frmMain.EnableActionEntries()
        ' Puts the settings window back on C270.
        ' (The main window has no tag-type choice to put back.)
        'My.Forms.ProofSettings.rdoC270.Checked = True
        'My.Forms.ProofSettings.rdoLegacy.Checked = False
        'My.Forms.ProofSettings.rdoLocation.Checked = False
        'My.Forms.ProofSettings.rdoProduct.Checked = False
        ' Close the reader (if we haven't already)
        If Not (mPRComm Is Nothing) Then
            ' Only an open connection is closed.
            If mPRComm.IsOpen Then
                mPRComm.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the reader opened and every block check and write finished without an
    ''' exception. On failure the reason goes to the status label.
    ''' </summary>
    Private Function StartTagScan() As Boolean
        Try
            ' Set up parameters for reading tags
            mPRComm.Close()
            ' Closing first keeps a connection from an earlier scan from blocking the reconnect.
            ' The port comes from settings and is set to 38400 baud, 8 data bits, no parity and
            ' one stop bit.
            mPRComm.Connect(My.Settings.LR200ReaderPort, 38400, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            If mPRComm.IsOpen Then
                ' Reset the registers to our defaults
                Me.StatusMessageLabel.Text = "Setting up CPR-M for scanning"
                ' Each block is read from RAM and rewritten only when it differs from its table,
                ' EEPROM first and then RAM. If only block 2 differs, for example, the setup costs
                ' four reads and two writes.
                mPRComm.ReadConfigBlock(1, NorthernApex.RFID.FEIG.CfgLocation.Ram, mConfigBuffer)
                If ArrayEx.Compare(Of Byte)(mConfigBuffer, ProtocolTables.ReaderConfigBlock1) <> 0 Then
                    mPRComm.WriteConfigBlock(1, NorthernApex.RFID.FEIG.CfgLocation.Eeprom, ProtocolTables.ReaderConfigBlock1)
                    mPRComm.WriteConfigBlock(1, NorthernApex.RFID.FEIG.CfgLocation.Ram, ProtocolTables.ReaderConfigBlock1)
                End If

                mPRComm.ReadConfigBlock(2, NorthernApex.RFID.FEIG.CfgLocation.Ram, mConfigBuffer)
                If ArrayEx.Compare(Of Byte)(mConfigBuffer, ProtocolTables.ReaderConfigBlock2) <> 0 Then
                    mPRComm.WriteConfigBlock(2, NorthernApex.RFID.FEIG.CfgLocation.Eeprom, ProtocolTables.ReaderConfigBlock2)
                    mPRComm.WriteConfigBlock(2, NorthernApex.RFID.FEIG.CfgLocation.Ram, ProtocolTables.ReaderConfigBlock2)
                End If

                mPRComm.ReadConfigBlock(3, NorthernApex.RFID.FEIG.CfgLocation.Ram, mConfigBuffer)
                If ArrayEx.Compare(Of Byte)(mConfigBuffer, ProtocolTables.ReaderConfigBlock3) <> 0 Then
                    mPRComm.WriteConfigBlock(3, NorthernApex.RFID.FEIG.CfgLocation.Eeprom, ProtocolTables.ReaderConfigBlock3)
                    mPRComm.WriteConfigBlock(3, NorthernApex.RFID.FEIG.CfgLocation.Ram, ProtocolTables.ReaderConfigBlock3)
                End If

                mPRComm.ReadConfigBlock(4, NorthernApex.RFID.FEIG.CfgLocation.Ram, mConfigBuffer)
                If ArrayEx.Compare(Of Byte)(mConfigBuffer, ProtocolTables.ReaderConfigBlock4) <> 0 Then
                    mPRComm.WriteConfigBlock(4, NorthernApex.RFID.FEIG.CfgLocation.Eeprom, ProtocolTables.ReaderConfigBlock4)
                    mPRComm.WriteConfigBlock(4, NorthernApex.RFID.FEIG.CfgLocation.Ram, ProtocolTables.ReaderConfigBlock4)
                End If
            Else
                Me.StatusMessageLabel.Text = "Setting up CPR-M for scanning failed"
                Return False
            End If
        Catch ex As Exception
            Me.StatusMessageLabel.Text = "Setting up CPR-M for scanning failed: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Private Sub ReadTags()
        Dim tempData As ListViewItem
        Dim tempLVI As ListViewItem
        Dim tempSubLVI As ListViewItem.ListViewSubItem
        Dim AddTag As Boolean

        Do
            ' When Inventory returns True, only mTagList(0) is counted, so any other tags found in
            ' the same pass are not counted.
            If mPRComm.Inventory(mTagList) Then
                Me.StatusMessageLabel.Text = mTagList(0).UID

                AddTag = True

                If Me.TagListView.Items.Count > 0 Then
                    ' We need to see if the tags have been added already...
                    For Each tempData In Me.TagListView.Items
                        ' The UID match ignores case, so the same UID in different letter case
                        ' counts as one tag.
                        If String.Compare(tempData.Text, mTagList(0).UID, True) = 0 Then
                            ' Update the count on the tag
                            tempSubLVI = tempData.SubItems(1)
                            ' The count text is parsed as a Double and written back one higher, so
                            ' "3" becomes "4".
                            tempSubLVI.Text = CStr(CDbl(tempSubLVI.Text) + 1)
                            AddTag = False
                            Exit For
                        End If
                    Next
                End If

                If AddTag Then
                    ' Tag Not found in the list so add it!!
                    Dim lvsTemp(1) As String
                    lvsTemp(0) = mTagList(0).UID
                    lvsTemp(1) = "1"

                    tempLVI = New ListViewItem(lvsTemp)
                    ' Inserting at index 0 keeps the newest tag at the top of the list.
                    Me.TagListView.Items.Insert(0, tempLVI)
                End If
            End If
            ' The loop runs on the UI thread. Without DoEvents, the Stop click and form closing
            ' could never set mStopScanning and the window would freeze.
            Application.DoEvents()
        Loop Until mStopScanning
    End Sub

    Private Sub ReadButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadButton.Click
        ' The Finally block disposes the wait form, even when setup fails and the method returns
        ' early.
        Dim pf As frmWait = New frmWait("Please wait...", 0.9)

        Try
            pf.Show()
            pf.Refresh()
            If Not StartTagScan() Then
                ' This Return runs Finally and skips ReadTags, so scanning starts only after setup
                ' succeeded, and the controls stay unchanged.
                Return
            End If
            Me.ReadButton.Enabled = False
            Me.StopButton.Enabled = True
            Me.StopButton.BringToFront()
            Me.OptionsPanel.Enabled = False

            ' Set the tag type
            If Me.IsoRadioButton.Checked Then
                mCurrentTagType = ProtocolTables.ProtocolCode.CodeFour
            ElseIf Me.C270RadioButton.Checked Then
                mCurrentTagType = ProtocolTables.ProtocolCode.CodeTwo
            Else
                mCurrentTagType = ProtocolTables.ProtocolCode.CodeThree
            End If

            ' Clear the list view just in case
            Me.TagListView.Items.Clear()
            ' A previous Stop or close left this True, which would end ReadTags after a single
            ' pass.
            mStopScanning = False
        Finally
            If Not (pf Is Nothing) Then
                pf.Dispose()
            End If
        End Try

        ' Get the tag data
        ReadTags()
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ' Clearing the view resets every count, and a running scan adds each tag again starting
        ' from 1.
        Me.TagListView.Items.Clear()
    End Sub


    Private Sub StopButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopButton.Click
        ' ReadTags sees this after its current pass and returns, and the buttons are reset here
        ' because the loop does not reset them.
        mStopScanning = True
        ' Reset the buttons
        Me.ReadButton.Enabled = True
        Me.StopButton.Enabled = False
        Me.ReadButton.BringToFront()
        Me.OptionsPanel.Enabled = True
    End Sub
End Class
