Imports FenrivelRfid
Imports NorthernApex
Imports Singletons

Partial Public Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the category list, the quantity limit and the label panel for the current TagType2,
    ''' then restores the saved quantity and data length.
    ''' </summary>
    Private Sub UpdateTagRange(sender As System.Object, e As System.EventArgs) Handles Me.Load
        SingletonHolder0133.Invoke(InstanceHolder003.Invoke(CategoryComboBox))
        ' There is no Case Else, so a tag type not listed here leaves StartIndex and EndIndex at
        ' their previous values.
        Select Case TagType2
            Case RFIDTagType.TI_ISO
                StartIndex = EmbeddedData.ReadInt32(5948)
                EndIndex = EmbeddedData.ReadInt32(5952)
            Case RFIDTagType.SLI_ISO
                StartIndex = EmbeddedData.ReadInt32(5956)
                EndIndex = EmbeddedData.ReadInt32(5960)
            Case RFIDTagType.C270
                StartIndex = EmbeddedData.ReadInt32(5964)
                EndIndex = EmbeddedData.ReadInt32(5968)
            Case RFIDTagType.UID
                StartIndex = EmbeddedData.ReadInt32(5972)
                EndIndex = EmbeddedData.ReadInt32(5976)
        End Select

        ' This value is derived from EndIndex, so it has to come after the Select above.
        SingletonHolder0682.Invoke(QuantityUpDown, New Decimal((EndIndex + EmbeddedData.ReadInt32(5980)) * EmbeddedData.ReadInt32(5984)))
        Dim parts() As String
        Dim index As Integer
        Dim part As String
        Dim number, row, column As Integer
        ' The loop bounds span EndIndex - StartIndex, so the number of passes follows the tag
        ' range chosen above.
        For index = EmbeddedData.ReadInt32(5988) To EndIndex - StartIndex Step EmbeddedData.ReadInt32(6000)
            SingletonHolder108.Invoke(InstanceHolder003.Invoke(CategoryComboBox), (index + EmbeddedData.ReadInt32(5992)) * EmbeddedData.ReadInt32(5996))
        Next
        If SingletonHolder089.Execute(SourceText, "", EmbeddedData.ReadInt32(6004) <> 0) <> EmbeddedData.ReadInt32(6008) Then
            ' VB declares an array by its upper bound, so the "- 1" gives an array of exactly the
            ' read length.
            Dim separators(EmbeddedData.ReadInt32(6012) - 1) As Char
            separators(EmbeddedData.ReadInt32(6016)) = ChrW(EmbeddedData.ReadInt32(6020))
            parts = Holder131.Invoke(SourceText, separators)
            For Each part In parts
                ControlColorSetter.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), Holder072.Execute(EmbeddedStrings.ReadString(5893), part)), StaticHolder069.Execute())
                Holder007.Invoke(HelpTips, SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), Holder072.Execute(EmbeddedStrings.ReadString(5893), part)), EmbeddedStrings.ReadString(2513))
                Holder007.Invoke(HelpTips, SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), Holder072.Execute(EmbeddedStrings.ReadString(5893), part))), Holder072.Execute(EmbeddedStrings.ReadString(5910), part)), EmbeddedStrings.ReadString(2513))
            Next
        End If
        For number = EmbeddedData.ReadInt32(6032) To EmbeddedData.ReadInt32(6040) Step EmbeddedData.ReadInt32(6036)
            If SingletonHolder045.Execute(SingletonHolder1022.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(number)))), StaticHolder069.Execute()) Then
                Holder007.Invoke(HelpTips, SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(number))), EmbeddedStrings.ReadString(5638))
                Holder007.Invoke(HelpTips, SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(number)))), Holder072.Execute(EmbeddedStrings.ReadString(5910), SingletonHolder1473.Execute(number))), EmbeddedStrings.ReadString(5638))
            End If
        Next
        ' Puts back the value that SaveQuantity stored in _constantData.
        SingletonHolder037.Invoke(QuantityUpDown, New Decimal(_constantData))
        ComboIndexSetter.Invoke(CategoryComboBox, ComboItemFinder.Invoke(CategoryComboBox, SingletonHolder0192.Execute(_dataLength)))
        SingletonHolder0682.Invoke(QuantityUpDown, New Decimal(_dataLength))
        ' CInt on a Double rounds half to even, so a .5 result can change the last row by one.
        For row = EmbeddedData.ReadInt32(6044) To CInt(MathHelper.Execute(_dataLength / EmbeddedData.ReadDouble(6048) - EmbeddedData.ReadDouble(6056))) Step EmbeddedData.ReadInt32(6072)
            ' Control names are offset by StartIndex, so rows line up with the current tag range.
            ' The piece of _data taken starts at row times a fixed stride.
            InstanceHolder016.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(LabelPanel), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(row + StartIndex)))), Holder072.Execute(EmbeddedStrings.ReadString(5910), SingletonHolder1473.Execute(row + StartIndex))), InstanceHolder067.Invoke(_data, row * EmbeddedData.ReadInt32(6064), EmbeddedData.ReadInt32(6068)))
        Next
        LabelRows = CInt(MathHelper.Execute(_dataLength / EmbeddedData.ReadDouble(6076)))
        For column = EmbeddedData.ReadInt32(6084) To LabelRows - EmbeddedData.ReadInt32(6088) Step EmbeddedData.ReadInt32(6096)
            StaticHolder096.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(LabelPanel), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(column + StartIndex))), EmbeddedData.ReadInt32(6092) <> 0)
        Next
    End Sub

    ''' <summary>
    ''' Uses the loop number directly, with no StartIndex offset, so it reaches the same controls
    ''' whatever tag range is active.
    ''' </summary>
    Private Sub ClearLabels()
        Dim number As Integer
        For number = EmbeddedData.ReadInt32(6100) To EmbeddedData.ReadInt32(6112) Step EmbeddedData.ReadInt32(6108)
            StaticHolder096.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(LabelPanel), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(number))), EmbeddedData.ReadInt32(6104) <> 0)
        Next
    End Sub

    ''' <summary>
    ''' ClearLabels runs first, so labels from the previous length are reset before the new count is
    ''' toggled.
    ''' </summary>
    Private Sub RebuildLabels(sender As System.Object, e As System.EventArgs) Handles CategoryComboBox.SelectedIndexChanged
        If SingletonHolder022.Invoke(CategoryComboBox) <> EmbeddedData.ReadInt32(6116) Then
            ClearLabels()
            _dataLength = SingletonHolder1172.Execute(SingletonHolder112.Invoke(CategoryComboBox))
            SingletonHolder0682.Invoke(QuantityUpDown, New Decimal(_dataLength))
            ' Uses the _dataLength just read and the StartIndex from the last UpdateTagRange.
            LabelRows = CInt(MathHelper.Execute(_dataLength / EmbeddedData.ReadDouble(6120)))
            Dim column As Integer
            For column = EmbeddedData.ReadInt32(6128) To LabelRows - EmbeddedData.ReadInt32(6132) Step EmbeddedData.ReadInt32(6140)
                StaticHolder096.Invoke(SingletonHolder036.Invoke(InstanceHolder085.Invoke(LabelPanel), Holder072.Execute(EmbeddedStrings.ReadString(5893), SingletonHolder1473.Execute(column + StartIndex))), EmbeddedData.ReadInt32(6136) <> 0)
            Next
        End If
    End Sub

    Private Sub SaveQuantity(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuantityUpDown.ValueChanged
        _constantData = Holder086.Execute(SingletonHolder0612.Invoke(QuantityUpDown))
    End Sub

    ''' <summary>
    ''' DirectCast throws InvalidCastException unless the sender is a MaskedTextBox. Only attach
    ''' this handler to MaskedTextBox controls.
    ''' </summary>
    Private Sub OnMaskedTextEnter(sender As Object, e As System.EventArgs)
        CaretPositioner.Invoke(DirectCast(sender, MaskedTextBox), EmbeddedData.ReadInt32(6144))
    End Sub

    Private Sub OnMaskedTextMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        CaretPositioner.Invoke(DirectCast(sender, MaskedTextBox), EmbeddedData.ReadInt32(6148))
    End Sub

    ''' <summary>
    ''' Both branches update the box and one child found by index. Keep them symmetric so the colour
    ''' and the tooltip always match the enabled state.
    ''' </summary>
    Private Sub OnGroupBoxEnabledChanged(sender As Object, e As System.EventArgs)
        Dim box As GroupBox = DirectCast(sender, GroupBox)
        If SingletonHolder039.Execute(SingletonHolder1022.Invoke(box), StaticHolder069.Execute()) Then
            ControlColorSetter.Invoke(DirectCast(sender, GroupBox), SingletonHolder1242.Execute())
            Holder007.Invoke(HelpTips, DirectCast(sender, GroupBox), EmbeddedStrings.ReadString(5638))
            Holder007.Invoke(HelpTips, SingletonHolder1152.Invoke(InstanceHolder085.Invoke(box), EmbeddedData.ReadInt32(6152)), EmbeddedStrings.ReadString(5638))
        Else
            ControlColorSetter.Invoke(DirectCast(sender, GroupBox), StaticHolder069.Execute())
            Holder007.Invoke(HelpTips, DirectCast(sender, GroupBox), EmbeddedStrings.ReadString(2513))
            Holder007.Invoke(HelpTips, SingletonHolder1152.Invoke(InstanceHolder085.Invoke(box), EmbeddedData.ReadInt32(6156)), EmbeddedStrings.ReadString(2513))
        End If
    End Sub

End Class
