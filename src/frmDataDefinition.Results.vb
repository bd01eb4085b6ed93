' Collects the block values a user edited in this dialog and hands them back to the caller. Save
' walks each block's controls in LabelPanel, validates and concatenates their text into _data, and
' records red-marked blocks in _lockBlocks. Then it closes the dialog with OK. Cancel closes with
' Cancel. The read-only properties expose these fields once the dialog returns.
Imports System.Text.RegularExpressions
Imports Singletons

Partial Public Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelPanel As System.Windows.Forms.Panel
    Friend WithEvents HelpTips As System.Windows.Forms.ToolTip

    Private Sub SaveClicked(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        ' Both results build up across the loop, so they are cleared first; a failed check exits
        ' partway, leaving them partial while the dialog stays open.
        _data = ""
        _lockBlocks = ""
        Dim testString As String = ""
        ' The upper bound is derived from _dataLength; CInt rounds the quotient to the nearest
        ' integer.
        For i As Integer = EmbeddedData.ReadInt32(5900) To CInt(_dataLength / EmbeddedData.ReadDouble(5904) - EmbeddedData.ReadDouble(5912)) Step EmbeddedData.ReadInt32(5936)
            testString = LabelPanel.Controls(EmbeddedStrings.ReadString(5893) & CStr(i + StartIndex)).Controls(EmbeddedStrings.ReadString(5910) & CStr(i + StartIndex)).Text.Replace(EmbeddedStrings.ReadString(5927), "")
            ' A red background marks a block for locking; indices are joined with a separator.
            If LabelPanel.Controls(EmbeddedStrings.ReadString(5893) & CStr(i + StartIndex)).BackColor = Color.Red Then
                If _lockBlocks <> "" Then
                    ' Records i + StartIndex, the number in the block's control names that the restore uses.
                    _lockBlocks = _lockBlocks & EmbeddedStrings.ReadString(5930) & CStr(i + StartIndex)
                Else
                    _lockBlocks = CStr(i + StartIndex)
                End If
            End If
            If _blockPattern.IsMatch(testString) Then
                _data &= testString
            Else
                ' Reports the loop index i, not i + StartIndex, and stops at the first invalid
                ' block.
                MessageBox.Show(String.Concat(EmbeddedStrings.ReadString(5933), i, EmbeddedStrings.ReadString(6026)), EmbeddedStrings.ReadString(6031), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        ' Setting OK lets the ShowDialog caller know Data and LockBlocks are complete.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub CancelClicked(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        ' Cancel leaves _data and _lockBlocks untouched.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Public Property TagType() As RFIDTagType
        Get
            Return _tagType
        End Get
        Set(ByVal value As RFIDTagType)
            _tagType = value
        End Set
    End Property

    Public ReadOnly Property Data() As String
        Get
            Return _data
        End Get
    End Property

    Public ReadOnly Property DataLength() As Integer
        Get
            Return _dataLength
        End Get
    End Property

    Public ReadOnly Property ConstantData() As Integer
        Get
            Return _constantData
        End Get
    End Property

    Public ReadOnly Property LockBlocks() As String
        Get
            Return _lockBlocks
        End Get
    End Property
End Class
