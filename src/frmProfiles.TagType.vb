' Lets a user edit a profile's tag data in a frmDataDefinition dialog, and lays out this form's
' option groups to match the caption chosen in CategoryComboBox2. The click handler fills the
' dialog from four text boxes and picks a tag type from that caption. It copies the dialog's
' values back when the dialog returns the accepted result. The selection handler first puts all
' eight group boxes into one reset layout, then applies a layout to at most one group for the new
' caption. Both handlers key on the combo's Text, and both change layout through ApplyGroupLayout.
Imports Singletons

Partial Class frmProfiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each caption is compared with strings read from EmbeddedStrings. A caption that matches no
    ''' case leaves TagType as the dialog holds it after construction, because this handler never
    ''' sets it. The Using block disposes the dialog once its values have been copied back.
    ''' </summary>
    Private Sub OnChangeDataClick(sender As Object, e As EventArgs) Handles ResetButton.Click
        ' Val reads an empty or non-numeric code or line box as 0, so the dialog opens for such input.
        Using frm As New frmDataDefinition(ProfileNameTextBox.Text, CInt(Val(ProfileCodeTextBox.Text)), CInt(Val(LineTextBox.Text)), HeightTextBox.Text)
            With frm
                Select Case CategoryComboBox2.Text
                    Case EmbeddedStrings.ReadString(8583), EmbeddedStrings.ReadString(8592)
                        .TagType = CType(EmbeddedData.ReadInt32(19724), RFIDTagType)
                    Case EmbeddedStrings.ReadString(8605)
                        .TagType = CType(EmbeddedData.ReadInt32(19736), RFIDTagType)
                    Case EmbeddedStrings.ReadString(19383)
                        .TagType = CType(EmbeddedData.ReadInt32(19748), RFIDTagType)
                    Case EmbeddedStrings.ReadString(19410)
                        .TagType = CType(EmbeddedData.ReadInt32(19760), RFIDTagType)
                    Case EmbeddedStrings.ReadString(8773)
                        .TagType = CType(EmbeddedData.ReadInt32(19772), RFIDTagType)
                    Case EmbeddedStrings.ReadString(25755)
                        .TagType = CType(EmbeddedData.ReadInt32(19784), RFIDTagType)
                    Case EmbeddedStrings.ReadString(9104)
                        .TagType = CType(EmbeddedData.ReadInt32(19796), RFIDTagType)
                    ' Two captions share one tag type here, as they do in the first case.
                    Case EmbeddedStrings.ReadString(9358), EmbeddedStrings.ReadString(13354)
                        .TagType = CType(EmbeddedData.ReadInt32(19816), RFIDTagType)
                End Select
                ' The four boxes are rewritten only when ShowDialog returns the DialogResult read
                ' from EmbeddedData; any other result leaves them as typed. DataLength and
                ' ConstantData go back through CStr, so the next click reads them again through
                ' Val.
                If .ShowDialog() = CType(EmbeddedData.ReadInt32(19820), DialogResult) Then
                    ProfileNameTextBox.Text = .Data
                    ProfileCodeTextBox.Text = CStr(.DataLength)
                    LineTextBox.Text = CStr(.ConstantData)
                    HeightTextBox.Text = .LockBlocks
                End If
            End With
        End Using
    End Sub

    Private Sub OnTagTypeChanged(sender As Object, e As EventArgs) Handles CategoryComboBox2.SelectedIndexChanged
        ' When the selected index equals the value read from EmbeddedData, the handler returns
        ' before any layout change, and every group keeps its current layout.
        If CategoryComboBox2.SelectedIndex = EmbeddedData.ReadInt32(19824) Then
            Return
        End If
        ' Every group is reset before the caption is examined, so the group set for the previous
        ' caption loses that layout when the caption changes.
        ApplyGroupLayout(LabelGroup, EmbeddedData.ReadInt32(19828) <> 0, CType(EmbeddedData.ReadInt32(19832), DockStyle))
        ApplyGroupLayout(PreviewGroup, EmbeddedData.ReadInt32(19836) <> 0, CType(EmbeddedData.ReadInt32(19840), DockStyle))
        ApplyGroupLayout(SectionTwo, EmbeddedData.ReadInt32(19844) <> 0, CType(EmbeddedData.ReadInt32(19848), DockStyle))
        ApplyGroupLayout(LockGroup, EmbeddedData.ReadInt32(19852) <> 0, CType(EmbeddedData.ReadInt32(19856), DockStyle))
        ApplyGroupLayout(KillGroup, EmbeddedData.ReadInt32(19860) <> 0, CType(EmbeddedData.ReadInt32(19864), DockStyle))
        ApplyGroupLayout(Iso15693InSightGroup, EmbeddedData.ReadInt32(19868) <> 0, CType(EmbeddedData.ReadInt32(19872), DockStyle))
        ApplyGroupLayout(ClearGroup, EmbeddedData.ReadInt32(19876) <> 0, CType(EmbeddedData.ReadInt32(19880), DockStyle))
        ApplyGroupLayout(FormatGroup, EmbeddedData.ReadInt32(19884) <> 0, CType(EmbeddedData.ReadInt32(19888), DockStyle))
        ' A caption that matches no case leaves all groups in the reset layout. This caption list
        ' is separate from the one in OnChangeDataClick, so a caption added to one list is not handled
        ' by the other.
        Select Case CategoryComboBox2.Text
            ' Each case applies a layout to one group, replacing its reset values; all four
            ' captions here select LabelGroup.
            Case EmbeddedStrings.ReadString(8583), EmbeddedStrings.ReadString(8605), EmbeddedStrings.ReadString(19383), EmbeddedStrings.ReadString(19410)
                ApplyGroupLayout(LabelGroup, EmbeddedData.ReadInt32(19924) <> 0, CType(EmbeddedData.ReadInt32(19928), DockStyle))
            Case EmbeddedStrings.ReadString(8773)
                ApplyGroupLayout(PreviewGroup, EmbeddedData.ReadInt32(19940) <> 0, CType(EmbeddedData.ReadInt32(19944), DockStyle))
            Case EmbeddedStrings.ReadString(8756)
                ApplyGroupLayout(SectionTwo, EmbeddedData.ReadInt32(19956) <> 0, CType(EmbeddedData.ReadInt32(19960), DockStyle))
            Case EmbeddedStrings.ReadString(8964)
                ApplyGroupLayout(LockGroup, EmbeddedData.ReadInt32(19972) <> 0, CType(EmbeddedData.ReadInt32(19976), DockStyle))
            Case EmbeddedStrings.ReadString(9104)
                ApplyGroupLayout(KillGroup, EmbeddedData.ReadInt32(19988) <> 0, CType(EmbeddedData.ReadInt32(19992), DockStyle))
            Case EmbeddedStrings.ReadString(13321)
                ApplyGroupLayout(Iso15693InSightGroup, EmbeddedData.ReadInt32(20004) <> 0, CType(EmbeddedData.ReadInt32(20008), DockStyle))
            Case EmbeddedStrings.ReadString(9358)
                ApplyGroupLayout(ClearGroup, EmbeddedData.ReadInt32(20020) <> 0, CType(EmbeddedData.ReadInt32(20024), DockStyle))
            Case EmbeddedStrings.ReadString(13354)
                ApplyGroupLayout(FormatGroup, EmbeddedData.ReadInt32(20036) <> 0, CType(EmbeddedData.ReadInt32(20040), DockStyle))
        End Select
    End Sub

    ''' <summary>
    ''' Sets only Visible and Dock of the given group; every layout change in this file passes
    ''' through here.
    ''' </summary>
    Private Sub ApplyGroupLayout(group As System.Windows.Forms.GroupBox, groupVisible As Boolean, groupDock As System.Windows.Forms.DockStyle)
        group.Visible = groupVisible
        group.Dock = groupDock
    End Sub
End Class
