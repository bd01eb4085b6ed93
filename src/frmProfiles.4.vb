Imports AvedroRfid.RFID
Imports AvedroRfid.RFID.DeviceProperties

Partial Public Class frmProfiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the binding source moves to another profile, and does nothing while
    ''' _isFeatureEnabled is True. Only the first tag-kind test that matches fills its fields; a
    ''' kind that matches none leaves those fields as they were.
    ''' </summary>
    Private Sub OnPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfilesBindingSource.PositionChanged
        If _isFeatureEnabled = True Then Return
        ' Mono raises PositionChanged at -1 while the list refills; there is no current row then.
        If ProfilesBindingSource.Position < 0 Then Return
        Dim _currentProfile As LabelsDBDataSet.ProfilesRow = CType(Singletons.StaticHolder053.Invoke(CType(Singletons.StaticHolder052.Invoke(ProfilesBindingSource), System.Data.DataRowView)), LabelsDBDataSet.ProfilesRow)
        ' The ID box state and description are reset before the tag-kind tests, so any branch that
        ' does not set them gets these defaults. The options and shape branches set both again
        ' afterwards and so override them.
        Singletons.StaticHolder096.Invoke(IdTextBox, Singletons.EmbeddedData.ReadInt32(20044) <> 0)
        Singletons.SingletonHolder0663.Invoke(DescriptionLabel, Singletons.EmbeddedStrings.ReadString(25772))
        Dim tagKind As String = Singletons.Holder089.Invoke(_currentProfile)
        If Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(8773), Singletons.EmbeddedData.ReadInt32(20048) <> 0) = Singletons.EmbeddedData.ReadInt32(20052) Then
            ' Country, level and treatment fields load only when Holder071 returns False for the
            ' profile. If it returns True, those fields keep whatever an earlier profile put
            ' there.
            If Not Singletons.Holder071.Invoke(_currentProfile) Then
                LoadCountry(Singletons.SingletonHolder0333.Invoke(_currentProfile))
            End If
        ElseIf Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(8756), Singletons.EmbeddedData.ReadInt32(20056) <> 0) = Singletons.EmbeddedData.ReadInt32(20060) Then
            If Not Singletons.Holder071.Invoke(_currentProfile) Then
                LoadLevel(Singletons.SingletonHolder0333.Invoke(_currentProfile))
            End If
        ElseIf Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(8964), Singletons.EmbeddedData.ReadInt32(20064) <> 0) = Singletons.EmbeddedData.ReadInt32(20068) Then
            If Not Singletons.Holder071.Invoke(_currentProfile) Then
                LoadTreatmentDetails(_currentProfile)
            End If
        ElseIf Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(9104), Singletons.EmbeddedData.ReadInt32(20072) <> 0) = Singletons.EmbeddedData.ReadInt32(20076) Then
            Singletons.Holder044.Invoke(CodeTextBox, Singletons.SingletonHolder0333.Invoke(_currentProfile))
        ElseIf Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(13321), Singletons.EmbeddedData.ReadInt32(20080) <> 0) = Singletons.EmbeddedData.ReadInt32(20084) Then
            LoadStatusFlags(Singletons.SingletonHolder0333.Invoke(_currentProfile))
        ElseIf Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(9358), Singletons.EmbeddedData.ReadInt32(20088) <> 0) = Singletons.EmbeddedData.ReadInt32(20092) Then
            ' LoadOptions runs before the ID box and description are set here, so these two calls
            ' decide their final state.
            LoadOptions(_currentProfile)
            Singletons.StaticHolder096.Invoke(IdTextBox, Singletons.EmbeddedData.ReadInt32(20096) <> 0)
            Singletons.SingletonHolder0663.Invoke(DescriptionLabel, Singletons.EmbeddedStrings.ReadString(19674))
        ElseIf Singletons.SingletonHolder089.Call(tagKind, Singletons.EmbeddedStrings.ReadString(13354), Singletons.EmbeddedData.ReadInt32(20100) <> 0) = Singletons.EmbeddedData.ReadInt32(20104) Then
            LoadShape(Singletons.SingletonHolder0333.Invoke(_currentProfile))
            Singletons.StaticHolder096.Invoke(IdTextBox, Singletons.EmbeddedData.ReadInt32(20108) <> 0)
            Singletons.SingletonHolder0663.Invoke(DescriptionLabel, Singletons.EmbeddedStrings.ReadString(19674))
        End If
    End Sub

    Private Sub LoadTreatmentDetails(ByVal profile As LabelsDBDataSet.ProfilesRow)
        ' The profile text is parsed once, and category, filter, AFI and block data all come from
        ' the same parsed tagData.
        Dim tagData As Singletons.TagData2 = Singletons.TagData2.Parse(Singletons.SingletonHolder0333.Invoke(profile))
        Singletons.ComboIndexHolder.Invoke(CategoryComboBox, tagData.KindCode)
        Singletons.Holder044.Invoke(FilterTextBox, Singletons.SingletonHolder1422.Call(tagData.SerialNumber))
        ' AFI and block data are filled only for this one kind code. Any other kind leaves both
        ' boxes unchanged.
        If tagData.KindCode = Singletons.EmbeddedData.ReadInt32(20112) Then
            ' The note is applied to tagData before its type code and WordsText are read into the
            ' boxes.
            tagData.SetNote(Singletons.ProfileTextHolder.Invoke(profile))
            Dim afiTextBox As System.Windows.Forms.TextBox = ZalbeNexAfiText
            Dim tagTypeCode As Byte = tagData.TypeCode
            Singletons.Holder044.Invoke(afiTextBox, Singletons.Holder015.Call(tagTypeCode, Singletons.EmbeddedStrings.ReadString(10124)))
            Singletons.Holder044.Invoke(ZalbeNexBlockDataText, tagData.WordsText)
        End If
    End Sub

    Private Sub LoadLevel(ByVal levelText As String)
        Dim tag As LORRATORTag = Singletons.SingletonHolder0833.Call(levelText)
        ' CByte raises OverflowException for numeric values outside 0 to 255, so the level value
        ' must fit in a byte to pick a combo item.
        Singletons.ComboIndexHolder.Invoke(AspJjrTypeCombo, CByte(Singletons.SingletonHolder0292.Invoke(tag)))
    End Sub

    Private Sub LoadCountry(ByVal countryText As String)
        Dim parsedTag As Avedro = Singletons.SingletonHolder1223.Call(countryText)
        Dim tag As Avedro = parsedTag
        ' If the country text does not parse, the method returns without touching any control, and
        ' the previous profile's values stay visible.
        If tag IsNot Nothing Then
            Dim codeBox As System.Windows.Forms.TextBox = CodeTextBox2
            ' The code box is cleared and its enabled state set before the Select, so codes 0 and
            ' 1 leave it empty. Only the Case Else branch refills it and sets its state again.
            Singletons.Holder044.Invoke(codeBox, Nothing)
            Singletons.StaticHolder096.Invoke(CodeTextBox2, Singletons.EmbeddedData.ReadInt32(20116) <> 0)
            Select Case tag.CountryCode
                Case 0
                    Dim firstRadio As System.Windows.Forms.RadioButton = FirstCountryRadioButton
                    Singletons.SingletonHolder0313.Invoke(firstRadio, Singletons.EmbeddedData.ReadInt32(20120) <> 0)
                Case 1
                    Dim secondRadio As System.Windows.Forms.RadioButton = SecondCountryRadioButton
                    Singletons.SingletonHolder0313.Invoke(secondRadio, Singletons.EmbeddedData.ReadInt32(20124) <> 0)
                Case Else
                    Singletons.SingletonHolder0313.Invoke(DefaultCountryRadioButton, Singletons.EmbeddedData.ReadInt32(20128) <> 0)
                    Dim codeTarget As System.Windows.Forms.TextBox = CodeTextBox2
                    ' Any code other than 0 or 1 selects the default radio button, and the number
                    ' itself is shown in the code box.
                    Dim countryCodeText As String = Singletons.SingletonHolder1422.Call(tag.CountryCode)
                    Singletons.Holder044.Invoke(codeTarget, countryCodeText)
                    Dim codeEnableTarget As System.Windows.Forms.TextBox = CodeTextBox2
                    Singletons.StaticHolder096.Invoke(codeEnableTarget, Singletons.EmbeddedData.ReadInt32(20132) <> 0)
            End Select
            Dim disposableIndex As ULong = CULng(CUInt(tag.DisposableType))
            Dim colorItems As System.Windows.Forms.ComboBox.ObjectCollection = Singletons.InstanceHolder003.Invoke(ColorComboBox)
            Dim colorCount As Integer = Singletons.InstanceHolder083.Invoke(colorItems)
            ' A DisposableType not below the colour item count selects the stored fallback
            ' index instead of its own value.
            If CLng(disposableIndex) >= colorCount Then
                Dim colorTarget As System.Windows.Forms.ComboBox = ColorComboBox
                Singletons.ComboIndexHolder.Invoke(colorTarget, Singletons.EmbeddedData.ReadInt32(20136))
            Else
                Dim colorTarget As System.Windows.Forms.ComboBox = ColorComboBox
                Singletons.ComboIndexHolder.Invoke(colorTarget, CInt(CUInt(tag.DisposableType)))
            End If
            Dim treatmentIndex As ULong = CULng(CUInt(tag.TreatmentType))
            Dim fontCount As Integer = Singletons.InstanceHolder083.Invoke(Singletons.InstanceHolder003.Invoke(FontComboBox))
            ' TreatmentType is checked against the font item count in the same way as the colour
            ' index above.
            If CLng(treatmentIndex) >= fontCount Then
                Dim fontTarget As System.Windows.Forms.ComboBox = FontComboBox
                Singletons.ComboIndexHolder.Invoke(fontTarget, Singletons.EmbeddedData.ReadInt32(20140))
            Else
                Dim fontTarget As System.Windows.Forms.ComboBox = FontComboBox
                Singletons.ComboIndexHolder.Invoke(fontTarget, CInt(CUInt(tag.TreatmentType)))
            End If
        End If
    End Sub

    Private Sub LoadStatusFlags(ByVal flagsText As String)
        Dim sourceText As String = flagsText
        Dim parts As String()
        ' Builds a separator array of the stored length and fills one slot. Any slot left unset
        ' holds Chr(0).
        Dim separators(Singletons.EmbeddedData.ReadInt32(20144) - 1) As Char
        separators(Singletons.EmbeddedData.ReadInt32(20148)) = ChrW(Singletons.EmbeddedData.ReadInt32(20152))
        parts = Singletons.Holder131.Invoke(sourceText, separators)
        ' Fields load only when the split gives exactly the expected part count and the Holder038
        ' check passes. Otherwise all controls stay unchanged.
        If parts.Length = Singletons.EmbeddedData.ReadInt32(20156) Then
            If Singletons.Holder038.Call(parts(Singletons.EmbeddedData.ReadInt32(20160))) Then
                ' The stored flag selects one of two radio buttons; any value other than the match
                ' selects FalseRadioButton.
                If CLng(Singletons.StaticHolder012.Call(parts(Singletons.EmbeddedData.ReadInt32(20164)))) = Singletons.EmbeddedData.ReadInt32(20168) Then
                    Singletons.SingletonHolder0313.Invoke(Iso15693InSightHexRadio, Singletons.EmbeddedData.ReadInt32(20172) <> 0)
                Else
                    Singletons.SingletonHolder0313.Invoke(FalseRadioButton, Singletons.EmbeddedData.ReadInt32(20176) <> 0)
                End If
                Singletons.Holder044.Invoke(Iso15693InSightToolNameText, parts(Singletons.EmbeddedData.ReadInt32(20180)))
            End If
        End If
    End Sub

    Private Sub LoadOptions(ByVal profile As LabelsDBDataSet.ProfilesRow)
        Dim optionsText As String = Singletons.SingletonHolder0333.Invoke(profile)
        Dim isAscii As Boolean
        Dim lengthIndex As Integer
        Dim parts As String()
        Dim separators(Singletons.EmbeddedData.ReadInt32(20184) - 1) As Char
        separators(Singletons.EmbeddedData.ReadInt32(20188)) = ChrW(Singletons.EmbeddedData.ReadInt32(20192))
        parts = Singletons.Holder131.Invoke(optionsText, separators)
        ' These defaults are set before any parsing, so a malformed options string still leaves
        ' the length combo, Hex radio and details text in a known state.
        lengthIndex = Singletons.EmbeddedData.ReadInt32(20196)
        isAscii = (Singletons.EmbeddedData.ReadInt32(20200) And &HFF) <> 0
        ' Constant and variable EPC radios are always set as a pair from the profile, whatever the
        ' options string holds.
        If Singletons.SingletonHolder113.Invoke(profile) = Singletons.EmbeddedData.ReadInt32(20204) Then
            Singletons.SingletonHolder0313.Invoke(Gen2ConstantEpcRadio, Singletons.EmbeddedData.ReadInt32(20208) <> 0)
            Singletons.SingletonHolder0313.Invoke(Gen2VariableEpcRadio, Singletons.EmbeddedData.ReadInt32(20212) <> 0)
        Else
            Singletons.SingletonHolder0313.Invoke(Gen2ConstantEpcRadio, Singletons.EmbeddedData.ReadInt32(20216) <> 0)
            Singletons.SingletonHolder0313.Invoke(Gen2VariableEpcRadio, Singletons.EmbeddedData.ReadInt32(20220) <> 0)
        End If
        Singletons.ComboIndexHolder.Invoke(Gen2LengthCombo, Singletons.EmbeddedData.ReadInt32(20224))
        Singletons.SingletonHolder0313.Invoke(Gen2HexRadio, Singletons.EmbeddedData.ReadInt32(20228) <> 0)
        Singletons.Holder044.Invoke(DetailsTextBox, Singletons.ProfileTextHolder.Invoke(profile))
        If parts.Length = Singletons.EmbeddedData.ReadInt32(20232) Then
            If Singletons.Holder038.Call(parts(Singletons.EmbeddedData.ReadInt32(20236))) Then
                If Singletons.Holder038.Call(parts(Singletons.EmbeddedData.ReadInt32(20240))) Then
                    ' The length index and encoding are overwritten only when the part count
                    ' matches and both Holder038 checks pass. Otherwise the defaults set above
                    ' stay in place.
                    lengthIndex = Singletons.SingletonHolder1172.Call(parts(Singletons.EmbeddedData.ReadInt32(20244)))
                    Singletons.ComboIndexHolder.Invoke(Gen2LengthCombo, lengthIndex)
                    isAscii = (If(CLng(Singletons.StaticHolder012.Call(parts(Singletons.EmbeddedData.ReadInt32(20248)))) = Singletons.EmbeddedData.ReadInt32(20252), 1, 0) = Singletons.EmbeddedData.ReadInt32(20256))
                    If isAscii Then
                        Singletons.SingletonHolder0313.Invoke(Gen2AsciiRadio, Singletons.EmbeddedData.ReadInt32(20260) <> 0)
                        ' In ASCII mode the details box holds the converted profile text. It
                        ' replaces the raw text written before parsing.
                        Singletons.Holder044.Invoke(DetailsTextBox, Singletons.SingletonHolder044.Invoke(Singletons.InstanceHolder076.Call(), Singletons.Holder048.Call(Singletons.ProfileTextHolder.Invoke(profile))))
                    Else
                        Singletons.SingletonHolder0313.Invoke(Gen2HexRadio, Singletons.EmbeddedData.ReadInt32(20264) <> 0)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub LoadShape(ByVal shapeText As String)
        Dim sourceText As String = shapeText
        Dim parts As String()
        Dim separators(Singletons.EmbeddedData.ReadInt32(20268) - 1) As Char
        separators(Singletons.EmbeddedData.ReadInt32(20272)) = ChrW(Singletons.EmbeddedData.ReadInt32(20276))
        parts = Singletons.Holder131.Invoke(sourceText, separators)
        ' Uses the same parse-then-guard pattern as LoadOptions, but sets no defaults first. A
        ' part count or check that fails leaves the previous profile's shape values on screen.
        If parts.Length = Singletons.EmbeddedData.ReadInt32(20280) Then
            If Singletons.Holder038.Call(parts(Singletons.EmbeddedData.ReadInt32(20284))) Then
                If Singletons.Holder038.Call(parts(Singletons.EmbeddedData.ReadInt32(20288))) Then
                    Singletons.ComboIndexHolder.Invoke(Gen2InSightEpcLengthCombo, Singletons.SingletonHolder1172.Call(parts(Singletons.EmbeddedData.ReadInt32(20292))))
                    If CLng(Singletons.StaticHolder012.Call(parts(Singletons.EmbeddedData.ReadInt32(20296)))) = Singletons.EmbeddedData.ReadInt32(20300) Then
                        Singletons.SingletonHolder0313.Invoke(ActiveRadioButton, Singletons.EmbeddedData.ReadInt32(20304) <> 0)
                    Else
                        Singletons.SingletonHolder0313.Invoke(Gen2InSightAsciiRadio, Singletons.EmbeddedData.ReadInt32(20308) <> 0)
                    End If
                    Singletons.Holder044.Invoke(Gen2InSightToolNameText, parts(Singletons.EmbeddedData.ReadInt32(20312)))
                End If
            End If
        End If
    End Sub

End Class
