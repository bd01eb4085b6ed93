' Manages the block part of the data definition form. On load it uses the range picked by the tag
' type to fill the category list, colors the groups named in _lockBlocks red and sets their tool
' tips, restores the saved quantity and length, copies slices of _data into the label panel and
' enables the labels that length covers. Changing the category clears the labels, reads a new
' length from the combo text and enables labels again. The quantity box writes each change back to
' _constantData, and a click on a block group toggles its red state. StartIndex, EndIndex,
' LabelRows, _dataLength and _constantData are shared by these handlers, and RebuildLabels relies
' on the StartIndex set during load.
Imports AvedroRfid
Imports NorthernApex
Imports Singletons

Partial Public Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the category list, the quantity limit and the label panel for the current _tagType,
    ''' then restores the saved quantity and data length.
    ''' </summary>
    Private Sub UpdateTagRange(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The category items are cleared first, so running this handler again does not add
        ' duplicate entries.
        ComboItemsClearer.Invoke(ComboItemsReader.Invoke(CategoryComboBox))
        ' Only these four tag types set the range; any other _tagType leaves StartIndex and
        ' EndIndex with whatever they held before.
        Select Case _tagType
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

        ' This quantity maximum is provisional; it is replaced from _dataLength further down,
        ' after the saved length is restored.
        NumericUpDownMaximumSetter.Invoke(QuantityUpDown, New Decimal((EndIndex + EmbeddedData.ReadInt32(5980)) * EmbeddedData.ReadInt32(5984)))
        Dim parts() As String
        Dim index As Integer
        Dim part As String
        Dim number, row, column As Integer
        ' The number of iterations follows the span EndIndex minus StartIndex, so a wider tag
        ' range gives more categories; each item added is a value computed from the loop index,
        ' not the index itself.
        For index = EmbeddedData.ReadInt32(5988) To EndIndex - StartIndex Step EmbeddedData.ReadInt32(6000)
            ComboItemAdder.Invoke(ComboItemsReader.Invoke(CategoryComboBox), (index + EmbeddedData.ReadInt32(5992)) * EmbeddedData.ReadInt32(5996))
        Next
        ' The lock list is parsed only when comparing _lockBlocks with an empty string does not
        ' give the stored result.
        If VbStringComparer.Invoke(_lockBlocks, "", EmbeddedData.ReadInt32(6004) <> 0) <> EmbeddedData.ReadInt32(6008) Then
            ' A VB array bound is the upper index, so the minus one makes the separator array
            ' exactly the length that was read.
            Dim separators(EmbeddedData.ReadInt32(6012) - 1) As Char
            separators(EmbeddedData.ReadInt32(6016)) = ChrW(EmbeddedData.ReadInt32(6020))
            parts = StringSplitter.Invoke(_lockBlocks, separators)
            For Each part In parts
                ' Each part is appended to a fixed prefix to name a group box nested two
                ' containers below the form, and that group is colored red.
                ControlBackColorSetter.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), part)), RedColor.Invoke())
                ToolTipCaptionSetter.Invoke(HelpTips, ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), part)), EmbeddedStrings.ReadString(2513))
                ' The child of that group whose name joins the second prefix and the same part
                ' gets the same caption, so hovering over the box or its child shows the locked
                ' text.
                ToolTipCaptionSetter.Invoke(HelpTips, ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), part))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5910), part)), EmbeddedStrings.ReadString(2513))
            Next
        End If
        ' In this fixed range, every block left uncolored above gets the other caption, so each
        ' block here ends with one of the two captions, matching what OnBlockGroupClick sets.
        For number = EmbeddedData.ReadInt32(6032) To EmbeddedData.ReadInt32(6040) Step EmbeddedData.ReadInt32(6036)
            If ColorInequalityChecker.Invoke(ControlBackColorReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(number)))), RedColor.Invoke()) Then
                ToolTipCaptionSetter.Invoke(HelpTips, ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(number))), EmbeddedStrings.ReadString(5638))
                ToolTipCaptionSetter.Invoke(HelpTips, ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(Me), EmbeddedStrings.ReadString(5448))), EmbeddedStrings.ReadString(5668))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(number)))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5910), IntegerToStringConverter.Invoke(number))), EmbeddedStrings.ReadString(5638))
            End If
        Next
        ' The value is restored while the maximum is still the provisional limit; lowering Maximum
        ' to _dataLength afterwards makes NumericUpDown clamp the value if it is larger.
        NumericUpDownValueSetter.Invoke(QuantityUpDown, New Decimal(_constantData))
        ' The category whose text matches the formatted _dataLength is selected; when this changes
        ' the index it also runs RebuildLabels.
        ComboIndexSetter.Invoke(CategoryComboBox, ComboItemFinder.Invoke(CategoryComboBox, IntegerTextFormatter.Invoke(_dataLength)))
        NumericUpDownMaximumSetter.Invoke(QuantityUpDown, New Decimal(_dataLength))
        ' Each row takes a fixed-length substring of _data that starts at row times a stride. It
        ' goes into the child named by the second prefix inside the label numbered row plus
        ' StartIndex, so the text lines up with the current tag's first block.
        For row = EmbeddedData.ReadInt32(6044) To CInt(NumberRounder.Invoke(_dataLength / EmbeddedData.ReadDouble(6048) - EmbeddedData.ReadDouble(6056))) Step EmbeddedData.ReadInt32(6072)
            ControlTextSetter.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(LabelPanel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(row + StartIndex)))), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5910), IntegerToStringConverter.Invoke(row + StartIndex))), SubstringExtractor.Invoke(_data, row * EmbeddedData.ReadInt32(6064), EmbeddedData.ReadInt32(6068)))
        Next
        ' LabelRows is the rounded count of rows that _dataLength fills; RebuildLabels works it
        ' out the same way so both paths enable the same labels.
        LabelRows = CInt(NumberRounder.Invoke(_dataLength / EmbeddedData.ReadDouble(6076)))
        ' Labels are addressed by column plus StartIndex, so the enabled range shifts with the tag
        ' type's first block.
        For column = EmbeddedData.ReadInt32(6084) To LabelRows - EmbeddedData.ReadInt32(6088) Step EmbeddedData.ReadInt32(6096)
            ControlEnabledSetter.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(LabelPanel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(column + StartIndex))), EmbeddedData.ReadInt32(6092) <> 0)
        Next
    End Sub

    ''' <summary>
    ''' Sets the Enabled state of a fixed span of labels by their absolute numbers, without
    ''' StartIndex, so the reset does not depend on the current tag type.
    ''' </summary>
    Private Sub ClearLabels()
        Dim number As Integer
        For number = EmbeddedData.ReadInt32(6100) To EmbeddedData.ReadInt32(6112) Step EmbeddedData.ReadInt32(6108)
            ControlEnabledSetter.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(LabelPanel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(number))), EmbeddedData.ReadInt32(6104) <> 0)
        Next
    End Sub

    Private Sub RebuildLabels(sender As System.Object, e As System.EventArgs) Handles CategoryComboBox.SelectedIndexChanged
        ' The rebuild is skipped when the selected index equals the stored value, which leaves
        ' labels and length as they are.
        If ComboIndexReader.Invoke(CategoryComboBox) <> EmbeddedData.ReadInt32(6116) Then
            ClearLabels()
            ' The new length is parsed from the item text, so category items must be numeric text,
            ' as the load handler adds them.
            _dataLength = StringToIntegerConverter.Invoke(ComboTextReader.Invoke(CategoryComboBox))
            NumericUpDownMaximumSetter.Invoke(QuantityUpDown, New Decimal(_dataLength))
            ' This uses the same rounding as the load handler, so a category picked later enables
            ' the same labels as one restored on load.
            LabelRows = CInt(NumberRounder.Invoke(_dataLength / EmbeddedData.ReadDouble(6120)))
            Dim column As Integer
            For column = EmbeddedData.ReadInt32(6128) To LabelRows - EmbeddedData.ReadInt32(6132) Step EmbeddedData.ReadInt32(6140)
                ControlEnabledSetter.Invoke(ChildControlByKeyReader.Invoke(ChildControlsReader.Invoke(LabelPanel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(5893), IntegerToStringConverter.Invoke(column + StartIndex))), EmbeddedData.ReadInt32(6136) <> 0)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every change, including the ones made by code during load, is stored in _constantData at
    ''' once.
    ''' </summary>
    Private Sub SaveQuantity(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuantityUpDown.ValueChanged
        _constantData = DecimalToIntegerConverter.Invoke(NumericUpDownValueReader.Invoke(QuantityUpDown))
    End Sub

    Private Sub OnMaskedTextEnter(sender As Object, e As System.EventArgs)
        ' Sets the caret to a fixed position when the box gets focus, so typing always starts at
        ' the same place in the mask.
        CaretPositioner.Invoke(DirectCast(sender, MaskedTextBox), EmbeddedData.ReadInt32(6144))
    End Sub

    Private Sub OnMaskedTextMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Does the same on mouse down, so a click does not leave the caret where the pointer
        ' landed.
        CaretPositioner.Invoke(DirectCast(sender, MaskedTextBox), EmbeddedData.ReadInt32(6148))
    End Sub

    ''' <summary>
    ''' Toggles the group between red and the system control color and sets the tool tip of the box
    ''' and of one child by index to the caption the load handler uses for that state.
    ''' </summary>
    Private Sub OnBlockGroupClick(sender As Object, e As System.EventArgs)
        Dim box As GroupBox = DirectCast(sender, GroupBox)
        If ColorEqualityChecker.Invoke(ControlBackColorReader.Invoke(box), RedColor.Invoke()) Then
            ControlBackColorSetter.Invoke(box, ControlSystemColor.Invoke())
            ToolTipCaptionSetter.Invoke(HelpTips, box, EmbeddedStrings.ReadString(5638))
            ToolTipCaptionSetter.Invoke(HelpTips, ChildControlByIndexReader.Invoke(ChildControlsReader.Invoke(box), EmbeddedData.ReadInt32(6152)), EmbeddedStrings.ReadString(5638))
        Else
            ControlBackColorSetter.Invoke(box, RedColor.Invoke())
            ToolTipCaptionSetter.Invoke(HelpTips, box, EmbeddedStrings.ReadString(2513))
            ToolTipCaptionSetter.Invoke(HelpTips, ChildControlByIndexReader.Invoke(ChildControlsReader.Invoke(box), EmbeddedData.ReadInt32(6156)), EmbeddedStrings.ReadString(2513))
        End If
    End Sub

End Class
