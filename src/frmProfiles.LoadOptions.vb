' Fills the profile editor's option controls from whichever profile row becomes current in
' ProfilesBindingSource. OnPositionChanged reads that row and resets the ID box's enabled state
' and the description label. It then compares the row's tag type against stored strings, one after
' another, and passes the row or its options text to the matching Load method. Each loader parses
' the text, with a parser delegate or by splitting on a stored separator, and writes combo
' indexes, radio states and text boxes. No method clears controls that belong to other tag types,
' so a later profile can leave an earlier profile's values visible in controls its branch never
' touches.
Imports AvedroRfid.RFID
Imports AvedroRfid.RFID.DeviceProperties

Partial Public Class frmProfiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every position change of ProfilesBindingSource and is the only entry point into the
    ''' loaders below.
    ''' </summary>
    Private Sub OnPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfilesBindingSource.PositionChanged
        ' While _isFeatureEnabled is True, moving between rows loads nothing and the controls keep
        ' their current contents.
        If _isFeatureEnabled Then Return
        ' Mono raises PositionChanged at -1 while the list refills; there is no current row then.
        If ProfilesBindingSource.Position < 0 Then Return
        ' Takes the binding source's current item as a DataRowView and casts its underlying row to
        ' ProfilesRow, so the source must be bound to the Profiles table.
        Dim _currentProfile As LabelsDBDataSet.ProfilesRow = CType(Singletons.RowViewRowReader.Invoke(CType(Singletons.BindingCurrentReader.Invoke(ProfilesBindingSource), System.Data.DataRowView)), LabelsDBDataSet.ProfilesRow)
        ' The ID box and description are set for every row before branching, so a branch that does
        ' not touch them shows these values rather than the previous row's.
        Singletons.ControlEnabledSetter.Invoke(IdTextBox, Singletons.EmbeddedData.ReadInt32(20044) <> 0)
        Singletons.LabelTextSetter.Invoke(DescriptionLabel, Singletons.EmbeddedStrings.ReadString(25772))
        ' The branches below compare this tag type in order and the first match wins. A type that
        ' matches no stored string loads no options at all.
        Dim tagKind As String = Singletons.ProfileTagTypeReader.Invoke(_currentProfile)
        ' The comparison mode is a flag read from embedded data, and the comparer's result is
        ' tested against a stored value, so the matching rule comes from that data rather than
        ' from this line.
        If Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(8773), Singletons.EmbeddedData.ReadInt32(20048) <> 0) = Singletons.EmbeddedData.ReadInt32(20052) Then
            ' Country, level and treatment fields load only when ProfileOptionsNullChecker returns False for the
            ' profile. If it returns True, those fields keep whatever an earlier profile put
            ' there.
            If Not Singletons.ProfileOptionsNullChecker.Invoke(_currentProfile) Then
                ' The raw options text is passed on, and LoadAvedroOptions does its own parsing.
                LoadAvedroOptions(Singletons.ProfileOptionsReader.Invoke(_currentProfile))
            End If
        ElseIf Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(8756), Singletons.EmbeddedData.ReadInt32(20056) <> 0) = Singletons.EmbeddedData.ReadInt32(20060) Then
            If Not Singletons.ProfileOptionsNullChecker.Invoke(_currentProfile) Then
                ' This branch has the same null guard as the one above it, with the text parsed
                ' inside LoadLorratorOptions.
                LoadLorratorOptions(Singletons.ProfileOptionsReader.Invoke(_currentProfile))
            End If
        ElseIf Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(8964), Singletons.EmbeddedData.ReadInt32(20064) <> 0) = Singletons.EmbeddedData.ReadInt32(20068) Then
            If Not Singletons.ProfileOptionsNullChecker.Invoke(_currentProfile) Then
                ' This loader gets the whole row because it reads both the options text and the
                ' block data.
                LoadZalbeNexOptions(_currentProfile)
            End If
        ElseIf Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(9104), Singletons.EmbeddedData.ReadInt32(20072) <> 0) = Singletons.EmbeddedData.ReadInt32(20076) Then
            ' This kind has no parser and no null guard: the stored options text goes straight
            ' into CodeTextBox.
            Singletons.TextBoxTextSetter.Invoke(CodeTextBox, Singletons.ProfileOptionsReader.Invoke(_currentProfile))
        ElseIf Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(13321), Singletons.EmbeddedData.ReadInt32(20080) <> 0) = Singletons.EmbeddedData.ReadInt32(20084) Then
            ' This branch runs without the null guard used by the first three branches.
            LoadIso15693InSightOptions(Singletons.ProfileOptionsReader.Invoke(_currentProfile))
        ElseIf Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(9358), Singletons.EmbeddedData.ReadInt32(20088) <> 0) = Singletons.EmbeddedData.ReadInt32(20092) Then
            ' LoadUhfGen2Options runs before the ID box and description are set here, so these two calls
            ' decide their final state.
            LoadUhfGen2Options(_currentProfile)
            Singletons.ControlEnabledSetter.Invoke(IdTextBox, Singletons.EmbeddedData.ReadInt32(20096) <> 0)
            Singletons.LabelTextSetter.Invoke(DescriptionLabel, Singletons.EmbeddedStrings.ReadString(19674))
        ElseIf Singletons.VbStringComparer.Invoke(tagKind, Singletons.EmbeddedStrings.ReadString(13354), Singletons.EmbeddedData.ReadInt32(20100) <> 0) = Singletons.EmbeddedData.ReadInt32(20104) Then
            ' As in the Gen2 branch, the ID box and description are set after the loader, which
            ' overrides the values set before the branch.
            LoadUhfGen2InSightOptions(Singletons.ProfileOptionsReader.Invoke(_currentProfile))
            Singletons.ControlEnabledSetter.Invoke(IdTextBox, Singletons.EmbeddedData.ReadInt32(20108) <> 0)
            Singletons.LabelTextSetter.Invoke(DescriptionLabel, Singletons.EmbeddedStrings.ReadString(19674))
        End If
    End Sub

    ''' <summary>
    ''' Parses the options text into a ZalbeNexTag and shows its kind code as the category index and
    ''' its serial number as text. Only for one stored kind code does it also attach the row's block
    ''' data and show the type code and words text.
    ''' </summary>
    Private Sub LoadZalbeNexOptions(ByVal profile As LabelsDBDataSet.ProfilesRow)
        Dim tagData As Singletons.ZalbeNexTag = Singletons.ZalbeNexTag.Parse(Singletons.ProfileOptionsReader.Invoke(profile))
        Singletons.ComboIndexSetter.Invoke(CategoryComboBox, tagData.KindCode)
        Singletons.TextBoxTextSetter.Invoke(FilterTextBox, Singletons.UIntegerToStringConverter.Invoke(tagData.SerialNumber))
        If tagData.KindCode = Singletons.EmbeddedData.ReadInt32(20112) Then
            ' The block data is attached to the tag before TypeCode and WordsText are read below.
            tagData.SetNote(Singletons.ProfileBlockDataReader.Invoke(profile))
            Dim afiTextBox As System.Windows.Forms.TextBox = ZalbeNexAfiText
            Dim tagTypeCode As Byte = tagData.TypeCode
            ' The type byte is shown using a stored format string.
            Singletons.TextBoxTextSetter.Invoke(afiTextBox, Singletons.ByteFormatter.Invoke(tagTypeCode, Singletons.EmbeddedStrings.ReadString(10124)))
            Singletons.TextBoxTextSetter.Invoke(ZalbeNexBlockDataText, tagData.WordsText)
        End If
    End Sub

    Private Sub LoadLorratorOptions(ByVal optionsText As String)
        ' The parsed tag's type is narrowed with CByte before it becomes the combo index.
        Dim tag As LORRATORTag = Singletons.LorratorOptionsParser.Invoke(optionsText)
        Singletons.ComboIndexSetter.Invoke(AspJjrTypeCombo, CByte(Singletons.LorratorTypeReader.Invoke(tag)))
    End Sub

    Private Sub LoadAvedroOptions(ByVal optionsText As String)
        ' If the parser returns Nothing, every Avedro control keeps what it showed before.
        Dim parsedTag As Avedro = Singletons.AvedroOptionsParser.Invoke(optionsText)
        Dim tag As Avedro = parsedTag
        If tag IsNot Nothing Then
            Dim codeBox As System.Windows.Forms.TextBox = CodeTextBox2
            ' CodeTextBox2 is cleared and its enabled state reset before the country switch, so
            ' only the Case Else branch leaves a code in it.
            Singletons.TextBoxTextSetter.Invoke(codeBox, Nothing)
            Singletons.ControlEnabledSetter.Invoke(CodeTextBox2, Singletons.EmbeddedData.ReadInt32(20116) <> 0)
            ' Country codes 0 and 1 each check their own radio button. Any other code checks the
            ' default radio and shows the number itself, so code 7 puts "7" in CodeTextBox2.
            Select Case tag.CountryCode
                Case 0
                    Dim firstRadio As System.Windows.Forms.RadioButton = FirstCountryRadioButton
                    Singletons.RadioCheckedSetter.Invoke(firstRadio, Singletons.EmbeddedData.ReadInt32(20120) <> 0)
                Case 1
                    Dim secondRadio As System.Windows.Forms.RadioButton = SecondCountryRadioButton
                    Singletons.RadioCheckedSetter.Invoke(secondRadio, Singletons.EmbeddedData.ReadInt32(20124) <> 0)
                Case Else
                    Singletons.RadioCheckedSetter.Invoke(DefaultCountryRadioButton, Singletons.EmbeddedData.ReadInt32(20128) <> 0)
                    Dim codeTarget As System.Windows.Forms.TextBox = CodeTextBox2
                    Dim countryCodeText As String = Singletons.UIntegerToStringConverter.Invoke(tag.CountryCode)
                    Singletons.TextBoxTextSetter.Invoke(codeTarget, countryCodeText)
                    Dim codeEnableTarget As System.Windows.Forms.TextBox = CodeTextBox2
                    Singletons.ControlEnabledSetter.Invoke(codeEnableTarget, Singletons.EmbeddedData.ReadInt32(20132) <> 0)
            End Select
            ' DisposableType passes through UInteger and ULong, so the range check compares a
            ' non-negative number with the item count.
            Dim disposableIndex As ULong = CULng(CUInt(tag.DisposableType))
            ' The item count is read at load time, so the check follows whatever items the colour
            ' combo holds at that moment.
            Dim colorItems As System.Windows.Forms.ComboBox.ObjectCollection = Singletons.ComboItemsReader.Invoke(ColorComboBox)
            Dim colorCount As Integer = Singletons.ComboItemCountReader.Invoke(colorItems)
            ' A DisposableType not below the colour item count selects the stored fallback
            ' index instead of its own value.
            If CLng(disposableIndex) >= colorCount Then
                ' For example, with 4 colour items a DisposableType of 4 or more ends up here, and
                ' a type of 0 to 3 selects its own index in the Else branch.
                Dim colorTarget As System.Windows.Forms.ComboBox = ColorComboBox
                Singletons.ComboIndexSetter.Invoke(colorTarget, Singletons.EmbeddedData.ReadInt32(20136))
            Else
                Dim colorTarget As System.Windows.Forms.ComboBox = ColorComboBox
                Singletons.ComboIndexSetter.Invoke(colorTarget, CInt(CUInt(tag.DisposableType)))
            End If
            ' TreatmentType follows the same rule against FontComboBox's item count. A value below
            ' the count is the index itself; otherwise the stored fallback index applies.
            Dim treatmentIndex As ULong = CULng(CUInt(tag.TreatmentType))
            Dim fontCount As Integer = Singletons.ComboItemCountReader.Invoke(Singletons.ComboItemsReader.Invoke(FontComboBox))
            If CLng(treatmentIndex) >= fontCount Then
                Dim fontTarget As System.Windows.Forms.ComboBox = FontComboBox
                Singletons.ComboIndexSetter.Invoke(fontTarget, Singletons.EmbeddedData.ReadInt32(20140))
            Else
                Dim fontTarget As System.Windows.Forms.ComboBox = FontComboBox
                Singletons.ComboIndexSetter.Invoke(fontTarget, CInt(CUInt(tag.TreatmentType)))
            End If
        End If
    End Sub

    Private Sub LoadIso15693InSightOptions(ByVal optionsText As String)
        Dim sourceText As String = optionsText
        Dim parts As String()
        ' The separator array's size and the one slot assigned here come from embedded data, so
        ' the split character is stored data and not visible in code.
        Dim separators(Singletons.EmbeddedData.ReadInt32(20144) - 1) As Char
        separators(Singletons.EmbeddedData.ReadInt32(20148)) = ChrW(Singletons.EmbeddedData.ReadInt32(20152))
        parts = Singletons.StringSplitter.Invoke(sourceText, separators)
        ' Fields load only when the split gives exactly the expected part count and the NumericValueChecker
        ' check passes. Otherwise all controls stay unchanged.
        If parts.Length = Singletons.EmbeddedData.ReadInt32(20156) Then
            ' The part checked here and the part converted below are picked by stored indexes.
            If Singletons.NumericValueChecker.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20160))) Then
                ' The converted value decides between Iso15693InSightHexRadio and
                ' FalseRadioButton. The checked state each one receives is itself a stored flag.
                If CLng(Singletons.StringToUIntegerConverter.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20164)))) = Singletons.EmbeddedData.ReadInt32(20168) Then
                    Singletons.RadioCheckedSetter.Invoke(Iso15693InSightHexRadio, Singletons.EmbeddedData.ReadInt32(20172) <> 0)
                Else
                    Singletons.RadioCheckedSetter.Invoke(FalseRadioButton, Singletons.EmbeddedData.ReadInt32(20176) <> 0)
                End If
                ' The tool name is copied unchanged from its split part.
                Singletons.TextBoxTextSetter.Invoke(Iso15693InSightToolNameText, parts(Singletons.EmbeddedData.ReadInt32(20180)))
            End If
        End If
    End Sub

    Private Sub LoadUhfGen2Options(ByVal profile As LabelsDBDataSet.ProfilesRow)
        ' Unlike the other split-based loaders, this one first writes default values to every Gen2
        ' control. It then overrides length and encoding only when the options text parses.
        Dim optionsText As String = Singletons.ProfileOptionsReader.Invoke(profile)
        Dim isAscii As Boolean
        Dim lengthIndex As Integer
        Dim parts As String()
        Dim separators(Singletons.EmbeddedData.ReadInt32(20184) - 1) As Char
        separators(Singletons.EmbeddedData.ReadInt32(20188)) = ChrW(Singletons.EmbeddedData.ReadInt32(20192))
        parts = Singletons.StringSplitter.Invoke(optionsText, separators)
        lengthIndex = Singletons.EmbeddedData.ReadInt32(20196)
        ' isAscii keeps only the low byte of the stored value before testing it for zero.
        isAscii = (Singletons.EmbeddedData.ReadInt32(20200) And &HFF) <> 0
        ' The row's constant-bytes value, compared with a stored number, decides which pair of
        ' states the constant and variable EPC radios receive.
        If Singletons.ProfileConstantBytesReader.Invoke(profile) = Singletons.EmbeddedData.ReadInt32(20204) Then
            Singletons.RadioCheckedSetter.Invoke(Gen2ConstantEpcRadio, Singletons.EmbeddedData.ReadInt32(20208) <> 0)
            Singletons.RadioCheckedSetter.Invoke(Gen2VariableEpcRadio, Singletons.EmbeddedData.ReadInt32(20212) <> 0)
        Else
            Singletons.RadioCheckedSetter.Invoke(Gen2ConstantEpcRadio, Singletons.EmbeddedData.ReadInt32(20216) <> 0)
            Singletons.RadioCheckedSetter.Invoke(Gen2VariableEpcRadio, Singletons.EmbeddedData.ReadInt32(20220) <> 0)
        End If
        ' These are the defaults: a stored length index, the hex radio and the raw block data
        ' text.
        Singletons.ComboIndexSetter.Invoke(Gen2LengthCombo, Singletons.EmbeddedData.ReadInt32(20224))
        Singletons.RadioCheckedSetter.Invoke(Gen2HexRadio, Singletons.EmbeddedData.ReadInt32(20228) <> 0)
        ' DetailsTextBox gets the block data as stored. Only the ASCII path below replaces it with
        ' decoded text.
        Singletons.TextBoxTextSetter.Invoke(DetailsTextBox, Singletons.ProfileBlockDataReader.Invoke(profile))
        If parts.Length = Singletons.EmbeddedData.ReadInt32(20232) Then
            If Singletons.NumericValueChecker.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20236))) Then
                If Singletons.NumericValueChecker.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20240))) Then
                    ' The length index and encoding are overwritten only when the part count
                    ' matches and both NumericValueChecker checks pass. Otherwise the defaults set above
                    ' stay in place.
                    lengthIndex = Singletons.StringToIntegerConverter.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20244)))
                    Singletons.ComboIndexSetter.Invoke(Gen2LengthCombo, lengthIndex)
                    ' The comparison yields 1 or 0, and isAscii is True when that number equals a
                    ' stored value. The stored value therefore decides whether a match or a
                    ' mismatch means ASCII.
                    isAscii = (If(CLng(Singletons.StringToUIntegerConverter.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20248)))) = Singletons.EmbeddedData.ReadInt32(20252), 1, 0) = Singletons.EmbeddedData.ReadInt32(20256))
                    If isAscii Then
                        Singletons.RadioCheckedSetter.Invoke(Gen2AsciiRadio, Singletons.EmbeddedData.ReadInt32(20260) <> 0)
                        ' On the ASCII path, the block data goes through HexBytesParser and the
                        ' resulting bytes are decoded with the ASCII encoding before being shown.
                        Singletons.TextBoxTextSetter.Invoke(DetailsTextBox, Singletons.TextBytesDecoder.Invoke(Singletons.AsciiEncodingReader.Invoke(), Singletons.HexBytesParser.Invoke(Singletons.ProfileBlockDataReader.Invoke(profile))))
                    Else
                        ' The hex radio is checked again with a stored flag, even though the
                        ' defaults above already set it.
                        Singletons.RadioCheckedSetter.Invoke(Gen2HexRadio, Singletons.EmbeddedData.ReadInt32(20264) <> 0)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads EPC length, encoding choice and tool name from split parts, all chosen by stored
    ''' indexes.
    ''' </summary>
    Private Sub LoadUhfGen2InSightOptions(ByVal optionsText As String)
        Dim sourceText As String = optionsText
        Dim parts As String()
        Dim separators(Singletons.EmbeddedData.ReadInt32(20268) - 1) As Char
        separators(Singletons.EmbeddedData.ReadInt32(20272)) = ChrW(Singletons.EmbeddedData.ReadInt32(20276))
        parts = Singletons.StringSplitter.Invoke(sourceText, separators)
        ' Uses the same parse-then-guard pattern as LoadUhfGen2Options, but sets no defaults first. A
        ' part count or check that fails leaves the previous profile's values on screen.
        If parts.Length = Singletons.EmbeddedData.ReadInt32(20280) Then
            If Singletons.NumericValueChecker.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20284))) Then
                If Singletons.NumericValueChecker.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20288))) Then
                    ' The length part is converted with StringToIntegerConverter and used directly
                    ' as the combo index.
                    Singletons.ComboIndexSetter.Invoke(Gen2InSightEpcLengthCombo, Singletons.StringToIntegerConverter.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20292))))
                    ' A match with the stored value checks ActiveRadioButton; any other value
                    ' checks Gen2InSightAsciiRadio.
                    If CLng(Singletons.StringToUIntegerConverter.Invoke(parts(Singletons.EmbeddedData.ReadInt32(20296)))) = Singletons.EmbeddedData.ReadInt32(20300) Then
                        Singletons.RadioCheckedSetter.Invoke(ActiveRadioButton, Singletons.EmbeddedData.ReadInt32(20304) <> 0)
                    Else
                        Singletons.RadioCheckedSetter.Invoke(Gen2InSightAsciiRadio, Singletons.EmbeddedData.ReadInt32(20308) <> 0)
                    End If
                    ' The tool name is shown exactly as it appears in its part.
                    Singletons.TextBoxTextSetter.Invoke(Gen2InSightToolNameText, parts(Singletons.EmbeddedData.ReadInt32(20312)))
                End If
            End If
        End If
    End Sub

End Class
