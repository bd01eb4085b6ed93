' Builds a fixed-size dialog with 64 numbered blocks in a scrolling panel, above a row holding a
' drop-down list, a numeric spinner and OK and Cancel buttons; each block is a group box holding
' one masked text box. InitializeComponent places block n at column n Mod 8 and row n \ 8 on a 100
' by 48 pixel grid. So block 13 sits at x = 4 + 5*100 = 504, y = 4 + 1*48 = 52, and block 63
' starts at y = 340 and ends at 384, inside the 392-pixel panel. Every text box is wired to
' OnMaskedTextEnter and OnMaskedTextMouseDown, and every group box to OnBlockGroupClick; the block
' index is carried only in the control names "grpBlock" & n and "txtBlock" & n. The tag type,
' block pattern and start and end indexes come from the embedded singletons through field
' initializers. The constructor then runs InitializeComponent and stores the caller's data,
' length, constant-byte count and lock string in private fields.
Imports System.Text.RegularExpressions
Imports AvedroRfid.RFID

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only when Dispose is called explicitly, not during finalization, so
        ' the component container, which owns the HelpTips tooltip, is released only on that path.
        If disposing Then
            ' The null check covers a form whose InitializeComponent failed before it assigned the
            ' container, so disposing such a form does not throw here.
            If _components IsNot Nothing Then
                _components.Dispose()
            End If
        End If
        ' The base call runs on both paths, because the form's window handle and its child
        ' controls, including the 64 block group boxes, are released by the base Form.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.HelpTips = New System.Windows.Forms.ToolTip(Me._components)
        Me.LabelPanel = New System.Windows.Forms.Panel() With {.Bounds = New System.Drawing.Rectangle(0, 0, 808, 392), .AutoScroll = True}
        For n As Integer = 0 To 63
            Dim box As New System.Windows.Forms.GroupBox() With {.Name = "grpBlock" & n, .Text = "Block " & n, .Bounds = New System.Drawing.Rectangle(4 + (n Mod 8) * 100, 4 + (n \ 8) * 48, 96, 44)}
            Dim field As New System.Windows.Forms.MaskedTextBox() With {.Name = "txtBlock" & n, .Bounds = New System.Drawing.Rectangle(6, 16, 84, 21)}
            AddHandler field.Enter, AddressOf OnMaskedTextEnter
            AddHandler field.MouseDown, AddressOf OnMaskedTextMouseDown
            AddHandler box.Click, AddressOf OnBlockGroupClick
            box.Controls.Add(field)
            Me.LabelPanel.Controls.Add(box)
        Next
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, .Bounds = New System.Drawing.Rectangle(90, 404, 80, 21)}
        Me.QuantityUpDown = New System.Windows.Forms.NumericUpDown() With {.Bounds = New System.Drawing.Rectangle(290, 404, 60, 21)}
        Me.SaveButton = New System.Windows.Forms.Button() With {.Text = "OK", .Bounds = New System.Drawing.Rectangle(640, 402, 75, 23)}
        Me.CancelButton = New System.Windows.Forms.Button() With {.Text = "Cancel", .Bounds = New System.Drawing.Rectangle(725, 402, 75, 23)}
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Data length", .AutoSize = True, .Location = New System.Drawing.Point(8, 407)})
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Constant bytes", .AutoSize = True, .Location = New System.Drawing.Point(190, 407)})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelPanel, Me.CategoryComboBox, Me.QuantityUpDown, Me.SaveButton, Me.CancelButton})
        Me.ClientSize = New System.Drawing.Size(808, 436)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data definition"
    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ConstantBytesNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataLengthComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The block fields are declared in no numeric order, but the number in each field name is the
    ''' block index that matches the Name strings InitializeComponent gives the controls, so
    ''' declaration order says nothing about screen position.
    ''' </summary>
    Friend WithEvents grpBlock2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock0 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock0 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock15 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock22 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock22 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock23 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock23 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock21 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock21 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock19 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock19 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock20 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock20 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock18 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock18 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock17 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock17 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock16 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock30 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock30 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock31 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock31 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock29 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock29 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock27 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock27 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock28 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock28 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock26 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock26 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock25 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock25 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock24 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock24 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock38 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock38 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock39 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock39 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock37 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock37 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock35 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock35 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock36 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock36 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock34 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock34 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock33 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock33 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock32 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock32 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock46 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock46 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock47 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock47 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock45 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock45 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock43 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock43 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock44 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock44 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock42 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock42 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock41 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock41 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock40 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock40 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock54 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock54 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock55 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock55 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock53 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock53 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock51 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock51 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock52 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock52 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock50 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock50 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock49 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock49 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock48 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock48 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock62 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock62 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock63 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock63 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock61 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock61 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock59 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock59 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock60 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock60 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock58 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock58 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock57 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock57 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpBlock56 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBlock56 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' These three fields hold the first three constructor arguments unchanged; nothing in the
    ''' shown code copies them into the text boxes, the drop-down or the spinner.
    ''' </summary>
    Private _data As String
    Private _dataLength As Integer
    ''' <summary>
    ''' _constantData is an integer count kept as passed, so zero or negative values are stored as
    ''' they are.
    ''' </summary>
    Private _constantData As Integer

    Private _lockBlocks As String
    Private LabelRows As Integer

    ''' <summary>
    ''' The pattern text is read from the embedded string table at index 6074 and compiled once for
    ''' each dialog instance when this initializer runs. If that text is not a valid pattern, the
    ''' Regex constructor throws and the dialog cannot be created.
    ''' </summary>
    Private _blockPattern As New Regex(Singletons.EmbeddedStrings.ReadString(6074))

    ''' <summary>
    ''' CType converts the embedded integer at 6160 to RFIDTagType without checking it against the
    ''' enum's defined members, so any integer read there still becomes a value of that type.
    ''' </summary>
    Private _tagType As RFIDTagType = CType(Singletons.EmbeddedData.ReadInt32(6160), RFIDTagType)
    ''' <summary>
    ''' StartIndex and EndIndex are read with _tagType once per instance, so each new dialog picks
    ''' up whatever the embedded data holds at that moment.
    ''' </summary>
    Private StartIndex As Integer = Singletons.EmbeddedData.ReadInt32(6164)
    ''' <summary>
    ''' Field initializers run before the constructor body, so these indexes and the tag type are
    ''' already set when InitializeComponent and the assignments in New execute. Nothing here checks
    ''' that StartIndex is less than or equal to EndIndex; both are kept exactly as read.
    ''' </summary>
    Private EndIndex As Integer = Singletons.EmbeddedData.ReadInt32(6168)

    ''' <summary>
    ''' InitializeComponent runs first, so all 64 block controls, the buttons and the tooltip
    ''' container exist before any caller value is stored. The arguments are only kept in fields
    ''' here and no control is filled, so any code that shows them in the blocks must run after
    ''' construction.
    ''' </summary>
    Public Sub New(ByVal Data As String, ByVal DataLength As Integer, ByVal ConstantData As Integer, ByVal Locks As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _data = Data
        ' DataLength is stored without a range check, so a value larger than the 64 blocks the
        ' form shows, or a negative one, is kept as given.
        _dataLength = DataLength
        _constantData = ConstantData
        ' The Locks argument is kept in _lockBlocks exactly as passed, and this dialog does not
        ' edit it. Any caller relying on the lock settings surviving the dialog depends on
        ' _lockBlocks staying untouched here.
        _lockBlocks = Locks
    End Sub

End Class
