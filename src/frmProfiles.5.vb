Imports System.ComponentModel
Imports NorthernApex.Utility
Imports Singletons

Partial Public Class frmProfiles
    Inherits Form

    ''' <summary>
    ''' This stores the settings of the selected category in the current profile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadProfile()
        ' The text of CategoryComboBox2 picks the branch below. Only the first matching branch
        ' runs, and when none matches the profile row is left unchanged.
        Dim UpdateString As String = SingletonHolder112.Invoke(CategoryComboBox2)
        If SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(8773), EmbeddedData.ReadInt32(20316) <> 0) = EmbeddedData.ReadInt32(20320) Then
            ' This is the starting value of PC. The country radio buttons override it.
            Dim PC As UInteger = CUInt(EmbeddedData.ReadInt32(20324))
            Dim PCString As String
            ' A checked country radio button takes precedence over the code text box. CodeTextBox2
            ' is read only when neither button is checked.
            If SingletonHolder0363.Invoke(FirstCountryRadioButton) Then

                PC = CUInt(EmbeddedData.ReadInt32(20328))
            ElseIf SingletonHolder0363.Invoke(SecondCountryRadioButton) Then
                PC = CUInt(EmbeddedData.ReadInt32(20332))
            Else
                SingletonHolder0732.Execute(RowValueReader.Invoke(CodeTextBox2), PC)
            End If
            PCString = InstanceHolder096.Execute(EmbeddedStrings.ReadString(25807), PC, SingletonHolder022.Invoke(ColorComboBox), SingletonHolder022.Invoke(FontComboBox))
            ' The casts raise an InvalidCastException unless the binding source's current item is
            ' a DataRowView over a ProfilesRow. Every branch below relies on the same casts.
            SingletonHolder110.Invoke(DirectCast(StaticHolder053.Invoke(DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow), PCString)
        ElseIf SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(8756), EmbeddedData.ReadInt32(20336) <> 0) = EmbeddedData.ReadInt32(20340) Then
            Dim ItemRef As String = ""
            ' CByte raises an OverflowException for a value below 0 or above 255, so the combo
            ' must hold a value in that range.
            Dim res As LORRATORTag = InstanceHolder014.Execute(CType(CByte(SingletonHolder022.Invoke(AspJjrTypeCombo)), LORRATORTag.RFID_CONST_TYPE))
            ItemRef = SingletonHolder143.Invoke(res)
            Dim RowView As DataRowView = DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.Invoke(RowView), LabelsDBDataSet.ProfilesRow)
            SingletonHolder110.Invoke(P, ItemRef)
            ' This category keeps no block data, so the field is cleared and the other fields get
            ' fixed values.
            SingletonHolder1292.Invoke(P, "")
            SingletonHolder065.Invoke(P, EmbeddedData.ReadInt32(20344))
            SingletonHolder0792.Invoke(P, EmbeddedData.ReadInt32(20348))
            SingletonHolder0753.Invoke(P, EmbeddedStrings.ReadString(25830))
        ElseIf SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(8964), EmbeddedData.ReadInt32(20352) <> 0) = EmbeddedData.ReadInt32(20356) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.Invoke(DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            Dim Mask As String = SingletonHolder0213.Execute(EmbeddedStrings.ReadString(25845), SingletonHolder022.Invoke(CategoryComboBox), RowValueReader.Invoke(FilterTextBox))
            Dim TagInfo As TagData2 = TagData2.Parse(Mask)
            ' When the mask cannot be parsed, nothing is written and the row keeps its earlier
            ' settings.
            If TagInfo IsNot Nothing Then
                If TagInfo.KindCode = EmbeddedData.ReadInt32(20360) Then
                    Dim BlockData As String = InstanceHolder067.Invoke(SingletonHolder0342.Invoke(RowValueReader.Invoke(ZalbeNexBlockDataText), EmbeddedData.ReadInt32(20364), ChrW(EmbeddedData.ReadInt32(20368))), EmbeddedData.ReadInt32(20372), EmbeddedData.ReadInt32(20376))
                    Dim Afi As String = InstanceHolder067.Invoke(SingletonHolder0342.Invoke(RowValueReader.Invoke(ZalbeNexAfiText), EmbeddedData.ReadInt32(20380), ChrW(EmbeddedData.ReadInt32(20384))), EmbeddedData.ReadInt32(20388), EmbeddedData.ReadInt32(20392))
                    ' The mask is rewritten with the Afi value before it is stored at the end of
                    ' this block.
                    Mask = StaticHolder019.Execute(Mask, EmbeddedStrings.ReadString(5930), Afi)
                    SingletonHolder065.Invoke(P, EmbeddedData.ReadInt32(20396))
                    ' Keep this after the write above. Both act on the same row, and this one
                    ' derives its value from the row.
                    SingletonHolder0792.Invoke(P, SingletonHolder0283.Invoke(P))
                    SingletonHolder1292.Invoke(P, BlockData)
                    SingletonHolder110.Invoke(P, Mask)
                Else
                    SingletonHolder1292.Invoke(P, TagInfo.WordsText)
                    ' The stored value grows with the number of parsed words. An empty Words array
                    ' gives 0.
                    SingletonHolder065.Invoke(P, TagInfo.Words.Length * EmbeddedData.ReadInt32(20400))
                    SingletonHolder0792.Invoke(P, SingletonHolder0283.Invoke(P))
                    SingletonHolder110.Invoke(P, Mask)
                End If
            End If
        ElseIf SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(9104), EmbeddedData.ReadInt32(20404) <> 0) = EmbeddedData.ReadInt32(20408) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.Invoke(DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            SingletonHolder110.Invoke(P, RowValueReader.Invoke(CodeTextBox))
            SingletonHolder1292.Invoke(P, "")
        ElseIf SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(13321), EmbeddedData.ReadInt32(20412) <> 0) = EmbeddedData.ReadInt32(20416) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.Invoke(DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            Dim Mode As Integer = EmbeddedData.ReadInt32(20420)
            ' FalseRadioButton is the only control that changes the mode. Otherwise the default
            ' set above is used.
            If SingletonHolder0363.Invoke(FalseRadioButton) Then
                Mode = EmbeddedData.ReadInt32(20424)
            End If
            Dim ToolString As String = SingletonHolder0213.Execute(EmbeddedStrings.ReadString(25845), Mode, RowValueReader.Invoke(Iso15693InSightToolNameText))
            SingletonHolder110.Invoke(P, ToolString)
            SingletonHolder1292.Invoke(P, "")
        ElseIf SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(9358), EmbeddedData.ReadInt32(20428) <> 0) = EmbeddedData.ReadInt32(20432) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.Invoke(DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            Dim Data As String = RowValueReader.Invoke(DetailsTextBox)
            Dim LengthCode As Integer = EmbeddedData.ReadInt32(20436)
            Dim Flags As UInteger = CUInt(EmbeddedData.ReadInt32(20440))
            If SingletonHolder0363.Invoke(Gen2HexRadio) Then
                Flags = CUInt(EmbeddedData.ReadInt32(20444))
            Else
                Flags = CUInt(EmbeddedData.ReadInt32(20448))
                ' Outside hex mode the details text is converted to bytes and joined back into a
                ' string. That replaces the value read above, and the length handling below works
                ' on the result.
                Data = ArrayEx.AsString(Of Byte)(Holder099.Invoke(InstanceHolder076.Execute(), RowValueReader.Invoke(DetailsTextBox)), EmbeddedStrings.ReadString(10124), "")
            End If
            ' Positions 0 and 1 map to their own codes. Any other value, including -1 when nothing
            ' is selected, takes the third code.
            Select Case SingletonHolder022.Invoke(Gen2LengthCombo)
                Case 0
                    LengthCode = EmbeddedData.ReadInt32(20452)
                Case 1
                    LengthCode = EmbeddedData.ReadInt32(20456)
                Case Else
                    LengthCode = EmbeddedData.ReadInt32(20460)
            End Select
            ' The header is built from LengthCode and Flags before Data is adjusted, so the
            ' changes below do not affect it.
            Dim Header As String = SingletonHolder0213.Execute(EmbeddedStrings.ReadString(25845), SingletonHolder0192.Execute(LengthCode), InstanceHolder123.Execute(Flags))
            SingletonHolder110.Invoke(P, Header)
            ' When LengthCode matches neither value, Data is stored as typed and this field is not
            ' set here.
            If LengthCode = EmbeddedData.ReadInt32(20464) Then
                Data = InstanceHolder067.Invoke(SingletonHolder0342.Invoke(Data, EmbeddedData.ReadInt32(20468), ChrW(EmbeddedData.ReadInt32(20472))), EmbeddedData.ReadInt32(20476), EmbeddedData.ReadInt32(20480))
                SingletonHolder065.Invoke(P, EmbeddedData.ReadInt32(20484))
            ElseIf LengthCode = EmbeddedData.ReadInt32(20488) Then
                Data = InstanceHolder067.Invoke(SingletonHolder0342.Invoke(Data, EmbeddedData.ReadInt32(20492), ChrW(EmbeddedData.ReadInt32(20496))), EmbeddedData.ReadInt32(20500), EmbeddedData.ReadInt32(20504))
                SingletonHolder065.Invoke(P, EmbeddedData.ReadInt32(20508))
            End If
            SingletonHolder1292.Invoke(P, Data)
            ' The variable-EPC radio overrides the length-based choice in the Else branch.
            If SingletonHolder0363.Invoke(Gen2VariableEpcRadio) Then
                SingletonHolder0792.Invoke(P, EmbeddedData.ReadInt32(20512))
            Else
                SingletonHolder0792.Invoke(P, If(LengthCode = EmbeddedData.ReadInt32(20516), EmbeddedData.ReadInt32(20524), EmbeddedData.ReadInt32(20520)))
            End If
        ElseIf SingletonHolder089.Execute(UpdateString, EmbeddedStrings.ReadString(13354), EmbeddedData.ReadInt32(20528) <> 0) = EmbeddedData.ReadInt32(20532) Then
            Dim P As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.Invoke(DirectCast(StaticHolder052.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
            Dim Mode As Integer = EmbeddedData.ReadInt32(20536)
            If SingletonHolder0363.Invoke(Gen2InSightAsciiRadio) Then
                Mode = EmbeddedData.ReadInt32(20540)
            End If
            Dim ToolString As String = InstanceHolder096.Execute(EmbeddedStrings.ReadString(25807), SingletonHolder022.Invoke(Gen2InSightEpcLengthCombo), Mode, RowValueReader.Invoke(Gen2InSightToolNameText))
            SingletonHolder110.Invoke(P, ToolString)
            SingletonHolder1292.Invoke(P, "")
        End If
    End Sub

    ''' <summary>
    ''' Apply and Reset run the same steps. The text box settings are applied first, then the
    ''' validator runs on DetailsTextBox.
    ''' </summary>
    Private Sub OnApplyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gen2LengthCombo.SelectedIndexChanged
        ApplyCasingSelection()
        Holder018.Invoke(_epcValidator, DetailsTextBox)
    End Sub

    Private Sub OnResetClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gen2AsciiRadio.CheckedChanged
        ApplyCasingSelection()
        Holder018.Invoke(_epcValidator, DetailsTextBox)
    End Sub

    Private Sub ApplyCasingSelection()
        ' After the offset, only results 0 to 2 match a case. Any other result leaves _cachedText
        ' and the text box settings unchanged.
        Select Case SingletonHolder022.Invoke(Gen2LengthCombo) - EmbeddedData.ReadInt32(20544)
            Case 0
                If SingletonHolder0363.Invoke(Gen2AsciiRadio) Then
                    _cachedText = EmbeddedStrings.ReadString(25860)
                    Holder110.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20548))
                    ' CType to CharacterCasing does not check the value. Only 0 to 2 name members:
                    ' Normal, Upper and Lower.
                    Holder097.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20552), CharacterCasing))
                Else
                    _cachedText = EmbeddedStrings.ReadString(25899)
                    Holder110.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20556))
                    Holder097.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20560), CharacterCasing))
                End If
            Case 1
                If SingletonHolder0363.Invoke(Gen2AsciiRadio) Then
                    _cachedText = EmbeddedStrings.ReadString(25860)
                    Holder110.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20564))
                    Holder097.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20568), CharacterCasing))
                Else
                    _cachedText = EmbeddedStrings.ReadString(25899)
                    Holder110.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20572))
                    Holder097.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20576), CharacterCasing))
                End If
            Case 2
                If SingletonHolder0363.Invoke(Gen2AsciiRadio) Then
                    _cachedText = EmbeddedStrings.ReadString(25932)
                    Holder110.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20580))
                    Holder097.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20584), CharacterCasing))
                Else
                    _cachedText = EmbeddedStrings.ReadString(25971)
                    Holder110.Invoke(DetailsTextBox, EmbeddedData.ReadInt32(20588))
                    Holder097.Invoke(DetailsTextBox, CType(EmbeddedData.ReadInt32(20592), CharacterCasing))
                End If
        End Select

    End Sub

End Class
