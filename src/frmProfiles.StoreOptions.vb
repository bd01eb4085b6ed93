' Writes the option controls of this form into the profile row that ProfilesBindingSource
' currently points at, and keeps the DetailsTextBox input settings in step with the Gen2 length
' and ASCII choices. StoreProfileOptions reads the CategoryComboBox2 text and tests it against a
' chain of stored category strings. Only the first matching branch runs; it builds an options
' string, and in some branches block data and length fields, from its own controls and sets them
' on that row. The two event handlers call ApplyCasingSelection, which sets _epcPattern, the
' maximum length and the casing, and only after that run _epcValidator on DetailsTextBox.
Imports System.ComponentModel
Imports NorthernApex.Utility
Imports Singletons

Partial Public Class frmProfiles
    Inherits Form

    ''' <summary>
    ''' This stores the settings of the selected category in the current profile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StoreProfileOptions()
        ' The category text alone decides which branch runs; if it matches none of the tested
        ' strings, the current row is left untouched.
        Dim UpdateString As String = ComboTextReader.Invoke(CategoryComboBox2)
        If VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(8773), EmbeddedData.ReadInt32(20316) <> 0) = EmbeddedData.ReadInt32(20320) Then
            ' PC starts from a stored default; the Else branch hands PC to UIntegerTryParser, so
            ' what PC holds after unparseable code text depends on that parser.
            Dim PC As UInteger = CUInt(EmbeddedData.ReadInt32(20324))
            Dim PCString As String
            If RadioCheckedReader.Invoke(FirstCountryRadioButton) Then

                PC = CUInt(EmbeddedData.ReadInt32(20328))
            ElseIf RadioCheckedReader.Invoke(SecondCountryRadioButton) Then
                PC = CUInt(EmbeddedData.ReadInt32(20332))
            Else
                UIntegerTryParser.Invoke(TextBoxTextReader.Invoke(CodeTextBox2), PC)
            End If
            ' The options text is the stored three-argument format filled with PC and the
            ' ColorComboBox and FontComboBox indexes, in that order; only Options is written here,
            ' so block data and lengths already on the row are kept.
            PCString = ThreeArgFormatter.Invoke(EmbeddedStrings.ReadString(25807), PC, ComboIndexReader.Invoke(ColorComboBox), ComboIndexReader.Invoke(FontComboBox))
            ' The binding source's Current is cast to DataRowView and its row to ProfilesRow;
            ' either DirectCast throws InvalidCastException if the object is of another type.
            ProfileOptionsSetter.Invoke(DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow), PCString)
        ElseIf VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(8756), EmbeddedData.ReadInt32(20336) <> 0) = EmbeddedData.ReadInt32(20340) Then
            Dim ItemRef As String = ""
            ' The AspJjrTypeCombo index goes through CByte before becoming RFID_CONST_TYPE, so the
            ' combo's item order must follow that enum's numbering; an index of -1, meaning no
            ' selection, makes CByte throw OverflowException.
            Dim res As LORRATORTag = LorratorTagFactory.Invoke(CType(CByte(ComboIndexReader.Invoke(AspJjrTypeCombo)), LORRATORTag.RFID_CONST_TYPE))
            ItemRef = LorratorCsvFormatter.Invoke(res)
            Dim RowView As DataRowView = DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(RowView), LabelsDBDataSet.ProfilesRow)
            ProfileOptionsSetter.Invoke(P, ItemRef)
            ' This branch sets options, block data, data length, constant bytes and lock blocks,
            ' so none of these five fields carries a value over from another category.
            ProfileBlockDataSetter.Invoke(P, "")
            ProfileDataLengthSetter.Invoke(P, EmbeddedData.ReadInt32(20344))
            ProfileConstantBytesSetter.Invoke(P, EmbeddedData.ReadInt32(20348))
            ProfileLockBlocksSetter.Invoke(P, EmbeddedStrings.ReadString(25830))
        ElseIf VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(8964), EmbeddedData.ReadInt32(20352) <> 0) = EmbeddedData.ReadInt32(20356) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            ' The mask joins the CategoryComboBox index and the FilterTextBox text through the
            ' stored two-argument format and is parsed back into a ZalbeNexTag; if Parse returns
            ' Nothing, the row is left unchanged.
            Dim Mask As String = TwoArgFormatter.Invoke(EmbeddedStrings.ReadString(25845), ComboIndexReader.Invoke(CategoryComboBox), TextBoxTextReader.Invoke(FilterTextBox))
            Dim TagInfo As ZalbeNexTag = ZalbeNexTag.Parse(Mask)
            If TagInfo IsNot Nothing Then
                If TagInfo.KindCode = EmbeddedData.ReadInt32(20360) Then
                    ' Each entry is right-padded with a stored fill character to a stored width
                    ' before a fixed start and length are taken, so an empty or short entry is
                    ' filled out with the fill character ahead of the extraction.
                    Dim BlockData As String = SubstringExtractor.Invoke(StringRightPadder.Invoke(TextBoxTextReader.Invoke(ZalbeNexBlockDataText), EmbeddedData.ReadInt32(20364), ChrW(EmbeddedData.ReadInt32(20368))), EmbeddedData.ReadInt32(20372), EmbeddedData.ReadInt32(20376))
                    Dim Afi As String = SubstringExtractor.Invoke(StringRightPadder.Invoke(TextBoxTextReader.Invoke(ZalbeNexAfiText), EmbeddedData.ReadInt32(20380), ChrW(EmbeddedData.ReadInt32(20384))), EmbeddedData.ReadInt32(20388), EmbeddedData.ReadInt32(20392))
                    ' The AFI part is appended after a stored separator, so this kind stores the
                    ' mask and the AFI together in Options.
                    Mask = ThreeStringConcatenator.Invoke(Mask, EmbeddedStrings.ReadString(5930), Afi)
                    ProfileDataLengthSetter.Invoke(P, EmbeddedData.ReadInt32(20396))
                    ' Constant bytes is copied from the data length set on the line above, so
                    ' these two setters must stay in this order; swapped, the row would get the
                    ' old length.
                    ProfileConstantBytesSetter.Invoke(P, ProfileDataLengthReader.Invoke(P))
                    ProfileBlockDataSetter.Invoke(P, BlockData)
                    ProfileOptionsSetter.Invoke(P, Mask)
                Else
                    ' For other kinds, block data is the tag's word text, and data length is the
                    ' word count times a stored per-word factor, so 3 words with factor f give 3f;
                    ' constant bytes then copies that length.
                    ProfileBlockDataSetter.Invoke(P, TagInfo.WordsText)
                    ProfileDataLengthSetter.Invoke(P, TagInfo.Words.Length * EmbeddedData.ReadInt32(20400))
                    ProfileConstantBytesSetter.Invoke(P, ProfileDataLengthReader.Invoke(P))
                    ProfileOptionsSetter.Invoke(P, Mask)
                End If
            End If
        ElseIf VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(9104), EmbeddedData.ReadInt32(20404) <> 0) = EmbeddedData.ReadInt32(20408) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            ' The CodeTextBox text is stored as the options without change, and block data is
            ' cleared.
            ProfileOptionsSetter.Invoke(P, TextBoxTextReader.Invoke(CodeTextBox))
            ProfileBlockDataSetter.Invoke(P, "")
        ElseIf VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(13321), EmbeddedData.ReadInt32(20412) <> 0) = EmbeddedData.ReadInt32(20416) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            ' Mode keeps a stored default unless FalseRadioButton is checked; it is then joined
            ' with the tool name by the same two-argument format as the mask branch.
            Dim Mode As Integer = EmbeddedData.ReadInt32(20420)
            If RadioCheckedReader.Invoke(FalseRadioButton) Then
                Mode = EmbeddedData.ReadInt32(20424)
            End If
            Dim ToolString As String = TwoArgFormatter.Invoke(EmbeddedStrings.ReadString(25845), Mode, TextBoxTextReader.Invoke(Iso15693InSightToolNameText))
            ProfileOptionsSetter.Invoke(P, ToolString)
            ProfileBlockDataSetter.Invoke(P, "")
        ElseIf VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(9358), EmbeddedData.ReadInt32(20428) <> 0) = EmbeddedData.ReadInt32(20432) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            Dim Data As String = TextBoxTextReader.Invoke(DetailsTextBox)
            Dim LengthCode As Integer = EmbeddedData.ReadInt32(20436)
            Dim Flags As UInteger = CUInt(EmbeddedData.ReadInt32(20440))
            ' With Gen2HexRadio checked, the raw DetailsTextBox text is stored as typed; otherwise
            ' the text is ASCII-encoded, and each byte is written with a stored item format and no
            ' separator between items.
            If RadioCheckedReader.Invoke(Gen2HexRadio) Then
                Flags = CUInt(EmbeddedData.ReadInt32(20444))
            Else
                Flags = CUInt(EmbeddedData.ReadInt32(20448))
                Data = ArrayEx.AsString(Of Byte)(TextBytesEncoder.Invoke(AsciiEncodingReader.Invoke(), TextBoxTextReader.Invoke(DetailsTextBox)), EmbeddedStrings.ReadString(10124), "")
            End If
            ' Indexes 0 and 1 pick their own stored length codes; every other index, including -1
            ' when nothing is selected, falls to the Case Else code.
            Select Case ComboIndexReader.Invoke(Gen2LengthCombo)
                Case 0
                    LengthCode = EmbeddedData.ReadInt32(20452)
                Case 1
                    LengthCode = EmbeddedData.ReadInt32(20456)
                Case Else
                    LengthCode = EmbeddedData.ReadInt32(20460)
            End Select
            ' The header holds the length code and the flags, each turned to text, joined by the
            ' two-argument format.
            Dim Header As String = TwoArgFormatter.Invoke(EmbeddedStrings.ReadString(25845), IntegerTextFormatter.Invoke(LengthCode), UIntegerToStringConverter.Invoke(Flags))
            ProfileOptionsSetter.Invoke(P, Header)
            ' Only two length codes pad and cut Data to a fixed span and set a matching data
            ' length; for any other code, Data is stored as built above and the row's data length
            ' is not changed.
            If LengthCode = EmbeddedData.ReadInt32(20464) Then
                Data = SubstringExtractor.Invoke(StringRightPadder.Invoke(Data, EmbeddedData.ReadInt32(20468), ChrW(EmbeddedData.ReadInt32(20472))), EmbeddedData.ReadInt32(20476), EmbeddedData.ReadInt32(20480))
                ProfileDataLengthSetter.Invoke(P, EmbeddedData.ReadInt32(20484))
            ElseIf LengthCode = EmbeddedData.ReadInt32(20488) Then
                Data = SubstringExtractor.Invoke(StringRightPadder.Invoke(Data, EmbeddedData.ReadInt32(20492), ChrW(EmbeddedData.ReadInt32(20496))), EmbeddedData.ReadInt32(20500), EmbeddedData.ReadInt32(20504))
                ProfileDataLengthSetter.Invoke(P, EmbeddedData.ReadInt32(20508))
            End If
            ProfileBlockDataSetter.Invoke(P, Data)
            ' When Gen2VariableEpcRadio is checked, constant bytes takes one stored value;
            ' otherwise, one of two stored values is chosen by whether LengthCode equals a stored
            ' code.
            If RadioCheckedReader.Invoke(Gen2VariableEpcRadio) Then
                ProfileConstantBytesSetter.Invoke(P, EmbeddedData.ReadInt32(20512))
            Else
                ProfileConstantBytesSetter.Invoke(P, If(LengthCode = EmbeddedData.ReadInt32(20516), EmbeddedData.ReadInt32(20524), EmbeddedData.ReadInt32(20520)))
            End If
        ElseIf VbStringComparer.Invoke(UpdateString, EmbeddedStrings.ReadString(13354), EmbeddedData.ReadInt32(20528) <> 0) = EmbeddedData.ReadInt32(20532) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            Dim Mode As Integer = EmbeddedData.ReadInt32(20536)
            If RadioCheckedReader.Invoke(Gen2InSightAsciiRadio) Then
                Mode = EmbeddedData.ReadInt32(20540)
            End If
            ' The options list the Gen2InSightEpcLengthCombo index, Mode and the tool name in the
            ' order the three-argument format expects; block data is cleared, as in the ISO 15693
            ' tool branch.
            Dim ToolString As String = ThreeArgFormatter.Invoke(EmbeddedStrings.ReadString(25807), ComboIndexReader.Invoke(Gen2InSightEpcLengthCombo), Mode, TextBoxTextReader.Invoke(Gen2InSightToolNameText))
            ProfileOptionsSetter.Invoke(P, ToolString)
            ProfileBlockDataSetter.Invoke(P, "")
        End If
    End Sub

    ''' <summary>
    ''' The length and ASCII choices run the same steps. The text box settings are applied first, then the
    ''' validator runs on DetailsTextBox.
    ''' </summary>
    Private Sub Gen2LengthCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gen2LengthCombo.SelectedIndexChanged
        ' When the offset index falls outside the handled cases, ApplyCasingSelection changes
        ' nothing, so the validator then runs while the previous _epcPattern, maximum length and
        ' casing are still in place.
        ApplyCasingSelection()
        ControlInputValidator.Invoke(_epcValidator, DetailsTextBox)
    End Sub

    Private Sub Gen2AsciiRadio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gen2AsciiRadio.CheckedChanged
        ApplyCasingSelection()
        ControlInputValidator.Invoke(_epcValidator, DetailsTextBox)
    End Sub

    Private Sub ApplyCasingSelection()
        ' After the offset, only results 0 to 2 match a case. Any other result leaves _epcPattern
        ' and the text box settings unchanged.
        Select Case ComboIndexReader.Invoke(Gen2LengthCombo) - EmbeddedData.ReadInt32(20544)
            ' Cases 0 and 1 choose the same pair of patterns and differ only in the stored maximum
            ' length and casing values; case 2 switches to a separate pair of patterns.
            Case 0
                ' In each case the ASCII radio selects one pattern with its own length and casing;
                ' the stored casing integer is cast to CharacterCasing, where 0 is Normal, 1 Upper
                ' and 2 Lower.
                If RadioCheckedReader.Invoke(Gen2AsciiRadio) Then
                    _epcPattern = EmbeddedStrings.ReadString(25860)
                    TextBoxMaxLengthSetter.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20548))
                    TextBoxCasingSetter.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20552), CharacterCasing))
                Else
                    _epcPattern = EmbeddedStrings.ReadString(25899)
                    TextBoxMaxLengthSetter.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20556))
                    TextBoxCasingSetter.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20560), CharacterCasing))
                End If
            Case 1
                If RadioCheckedReader.Invoke(Gen2AsciiRadio) Then
                    _epcPattern = EmbeddedStrings.ReadString(25860)
                    TextBoxMaxLengthSetter.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20564))
                    TextBoxCasingSetter.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20568), CharacterCasing))
                Else
                    _epcPattern = EmbeddedStrings.ReadString(25899)
                    TextBoxMaxLengthSetter.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20572))
                    TextBoxCasingSetter.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20576), CharacterCasing))
                End If
            Case 2
                If RadioCheckedReader.Invoke(Gen2AsciiRadio) Then
                    _epcPattern = EmbeddedStrings.ReadString(25932)
                    TextBoxMaxLengthSetter.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20580))
                    TextBoxCasingSetter.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20584), CharacterCasing))
                Else
                    _epcPattern = EmbeddedStrings.ReadString(25971)
                    TextBoxMaxLengthSetter.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20588))
                    TextBoxCasingSetter.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20592), CharacterCasing))
                End If
        End Select

    End Sub

End Class
