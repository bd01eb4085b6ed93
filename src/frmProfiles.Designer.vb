<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfiles
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.LabelsData = New LabelInitializer.LabelsDBDataSet()
        Me.ProfilesBindingSource = New System.Windows.Forms.BindingSource(Me._components) With {.DataSource = Me.LabelsData, .DataMember = "Profiles"}
        Me.ProfilesAdapter = New LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter() With {.ClearBeforeFill = True}
        Me.ProfilesNavigator = New System.Windows.Forms.BindingNavigator(Me._components)
        Me.MoveFirstButton = New System.Windows.Forms.ToolStripButton("|<")
        Me.MovePreviousButton = New System.Windows.Forms.ToolStripButton("<")
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PositionTextBox = New System.Windows.Forms.ToolStripTextBox() With {.AutoSize = False, .Width = 40}
        Me.CountLabel = New System.Windows.Forms.ToolStripLabel()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveNextButton = New System.Windows.Forms.ToolStripButton(">")
        Me.MoveLastButton = New System.Windows.Forms.ToolStripButton(">|")
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AddNewButton = New System.Windows.Forms.ToolStripButton("Add")
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton("Delete")
        Me.SaveItemButton = New System.Windows.Forms.ToolStripButton("Save")
        Me.ProfilesNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveFirstButton, Me.MovePreviousButton, Me.FirstSeparator, Me.PositionTextBox, Me.CountLabel, Me.SecondSeparator, Me.MoveNextButton, Me.MoveLastButton, Me.ThirdSeparator, Me.AddNewButton, Me.DeleteButton, Me.SaveItemButton})
        With Me.ProfilesNavigator
            .MoveFirstItem = Me.MoveFirstButton
            .MovePreviousItem = Me.MovePreviousButton
            .PositionItem = Me.PositionTextBox
            .CountItem = Me.CountLabel
            .MoveNextItem = Me.MoveNextButton
            .MoveLastItem = Me.MoveLastButton
            .AddNewItem = Me.AddNewButton
            .BindingSource = Me.ProfilesBindingSource
        End With
        ' Mono's AddNew leaves the position where it was; the new row is the last one.
        AddHandler Me.AddNewButton.Click, Sub() Me.ProfilesBindingSource.MoveLast()

        Me.OptionsGroup = New System.Windows.Forms.GroupBox() With {.Text = "Search", .Bounds = New System.Drawing.Rectangle(4, 30, 210, 380)}
        Me.NameTextBox = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(8, 20, 120, 21)}
        Me.BrowseButton = New System.Windows.Forms.Button() With {.Text = "Search", .Bounds = New System.Drawing.Rectangle(132, 19, 70, 23)}
        Me.SaveButton = New System.Windows.Forms.Button() With {.Text = "Sort by ID", .Bounds = New System.Drawing.Rectangle(8, 47, 95, 23)}
        Me.CancelButton = New System.Windows.Forms.Button() With {.Text = "Sort by name", .Bounds = New System.Drawing.Rectangle(107, 47, 95, 23)}
        Me.ProfilesListBox = New System.Windows.Forms.ListBox() With {.Bounds = New System.Drawing.Rectangle(8, 76, 194, 296), .DataSource = Me.ProfilesBindingSource, .DisplayMember = "ProfileName"}
        Me.OptionsGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.NameTextBox, Me.BrowseButton, Me.SaveButton, Me.CancelButton, Me.ProfilesListBox})

        Me.ProfileGroup = New System.Windows.Forms.GroupBox() With {.Text = "Profile", .Bounds = New System.Drawing.Rectangle(220, 30, 340, 135)}
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.CategoryComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ActiveCheckBox = New System.Windows.Forms.CheckBox()
        AddField(Me.ProfileGroup, "Name", Me.NotesTextBox, 0, "ProfileName")
        AddField(Me.ProfileGroup, "Description", Me.DescriptionTextBox, 1, "ProfileDescription")
        AddField(Me.ProfileGroup, "Tag type", Me.CategoryComboBox2, 2, "TagType")
        AddField(Me.ProfileGroup, "Read only", Me.ActiveCheckBox, 3, "ReadOnlyProfile")

        Me.SettingsGroup = New System.Windows.Forms.GroupBox() With {.Text = "Configuration", .Bounds = New System.Drawing.Rectangle(220, 170, 340, 240)}
        Me.ColorTextBox = New System.Windows.Forms.TextBox()
        Me.FontTextBox = New System.Windows.Forms.TextBox()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.PrefixTextBox = New System.Windows.Forms.TextBox()
        Me.SizeTextBox = New System.Windows.Forms.TextBox()
        Me.IdTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        AddField(Me.SettingsGroup, "Label length", Me.ColorTextBox, 0, "LabelLength")
        AddField(Me.SettingsGroup, "Label speed", Me.FontTextBox, 1, "LabelSpeed")
        AddField(Me.SettingsGroup, "Label stop", Me.SearchTextBox, 2, "LabelStop")
        AddField(Me.SettingsGroup, "Scan retries", Me.PrefixTextBox, 3, "ScanRetries")
        AddField(Me.SettingsGroup, "Scan time-out", Me.SizeTextBox, 4, "ScanTimeOut")
        AddField(Me.SettingsGroup, "Read power", Me.IdTextBox, 5, "ReadPower")
        AddField(Me.SettingsGroup, "", Me.DescriptionLabel, 6)

        Me.LabelGroup = New System.Windows.Forms.GroupBox() With {.Text = "Data"}
        Me.ProfileNameTextBox = New System.Windows.Forms.TextBox()
        Me.ProfileCodeTextBox = New System.Windows.Forms.TextBox()
        Me.LineTextBox = New System.Windows.Forms.TextBox()
        Me.HeightTextBox = New System.Windows.Forms.TextBox()
        Me.ResetButton = New System.Windows.Forms.Button() With {.Text = "Change data"}
        AddField(Me.LabelGroup, "Block data", Me.ProfileNameTextBox, 0, "BlockData")
        AddField(Me.LabelGroup, "Data length", Me.ProfileCodeTextBox, 1, "DataLength")
        AddField(Me.LabelGroup, "Constant bytes", Me.LineTextBox, 2, "ConstantBytes")
        AddField(Me.LabelGroup, "Lock blocks", Me.HeightTextBox, 3, "LockBlocks")
        AddField(Me.LabelGroup, "", Me.ResetButton, 4)

        Me.PreviewGroup = New System.Windows.Forms.GroupBox() With {.Text = "Avedro"}
        Me.ColorComboBox = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.FontComboBox = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.RadioPanel = New System.Windows.Forms.Panel()
        Me.FirstCountryRadioButton = New System.Windows.Forms.RadioButton() With {.Text = "Invalid", .Bounds = New System.Drawing.Rectangle(0, 0, 100, 22)}
        Me.SecondCountryRadioButton = New System.Windows.Forms.RadioButton() With {.Text = "Universal", .Bounds = New System.Drawing.Rectangle(0, 24, 100, 22)}
        Me.DefaultCountryRadioButton = New System.Windows.Forms.RadioButton() With {.Text = "Other", .Bounds = New System.Drawing.Rectangle(0, 48, 70, 22)}
        Me.CodeTextBox2 = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(72, 48, 80, 21), .Enabled = False}
        Me.RadioPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.FirstCountryRadioButton, Me.SecondCountryRadioButton, Me.DefaultCountryRadioButton, Me.CodeTextBox2})
        AddField(Me.PreviewGroup, "Disposable type", Me.ColorComboBox, 0)
        AddField(Me.PreviewGroup, "Treatment type", Me.FontComboBox, 1)
        AddField(Me.PreviewGroup, "Country code", Me.RadioPanel, 2)
        Me.RadioPanel.Height = 72

        Me.SectionTwo = New System.Windows.Forms.GroupBox() With {.Text = "LORRATOR"}
        Me.AspJjrTypeCombo = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        AddField(Me.SectionTwo, "RFID type", Me.AspJjrTypeCombo, 0)

        Me.LockGroup = New System.Windows.Forms.GroupBox() With {.Text = "ZalbeNex"}
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.FilterTextBox = New System.Windows.Forms.TextBox()
        Me.ZalbeNexBlockDataText = New System.Windows.Forms.TextBox()
        Me.ZalbeNexAfiText = New System.Windows.Forms.TextBox()
        AddField(Me.LockGroup, "Tag type", Me.CategoryComboBox, 0)
        AddField(Me.LockGroup, "Lot number", Me.FilterTextBox, 1)
        AddField(Me.LockGroup, "Block data", Me.ZalbeNexBlockDataText, 2)
        AddField(Me.LockGroup, "AFI", Me.ZalbeNexAfiText, 3)

        Me.KillGroup = New System.Windows.Forms.GroupBox() With {.Text = "iProof"}
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.LoadProofDataButton = New System.Windows.Forms.Button() With {.Text = "Load data"}
        Me.ProofCsvDialog = New System.Windows.Forms.OpenFileDialog() With {.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"}
        AddField(Me.KillGroup, "InSight tool", Me.CodeTextBox, 0)
        AddField(Me.KillGroup, "Proof data", Me.LoadProofDataButton, 1)

        Me.Iso15693InSightGroup = New System.Windows.Forms.GroupBox() With {.Text = "ISO15693 InSight"}
        Me.Iso15693InSightToolNameText = New System.Windows.Forms.TextBox()
        Me.FalseRadioButton = New System.Windows.Forms.RadioButton() With {.Text = "ASCII", .Bounds = New System.Drawing.Rectangle(120, 47, 80, 22)}
        Me.Iso15693InSightHexRadio = New System.Windows.Forms.RadioButton() With {.Text = "HEX", .Bounds = New System.Drawing.Rectangle(200, 47, 80, 22)}
        AddField(Me.Iso15693InSightGroup, "InSight tool", Me.Iso15693InSightToolNameText, 0)
        Me.Iso15693InSightGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.FalseRadioButton, Me.Iso15693InSightHexRadio})

        Me.ClearGroup = New System.Windows.Forms.GroupBox() With {.Text = "UHF Gen2"}
        Me.Gen2LengthCombo = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.Gen2AsciiRadio = New System.Windows.Forms.RadioButton() With {.Text = "ASCII", .Bounds = New System.Drawing.Rectangle(120, 47, 80, 22)}
        Me.Gen2HexRadio = New System.Windows.Forms.RadioButton() With {.Text = "HEX", .Bounds = New System.Drawing.Rectangle(200, 47, 80, 22)}
        Me.DetailsTextBox = New System.Windows.Forms.TextBox()
        Me.EpcModePanel = New System.Windows.Forms.Panel()
        Me.Gen2VariableEpcRadio = New System.Windows.Forms.RadioButton() With {.Text = "Variable EPC", .Bounds = New System.Drawing.Rectangle(0, 0, 100, 22)}
        Me.Gen2ConstantEpcRadio = New System.Windows.Forms.RadioButton() With {.Text = "Constant EPC", .Bounds = New System.Drawing.Rectangle(100, 0, 100, 22)}
        Me.EpcModePanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.Gen2VariableEpcRadio, Me.Gen2ConstantEpcRadio})
        AddField(Me.ClearGroup, "EPC length", Me.Gen2LengthCombo, 0)
        AddField(Me.ClearGroup, "EPC", Me.DetailsTextBox, 2)
        AddField(Me.ClearGroup, "", Me.EpcModePanel, 3)
        Me.ClearGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.Gen2AsciiRadio, Me.Gen2HexRadio})

        Me.FormatGroup = New System.Windows.Forms.GroupBox() With {.Text = "UHF Gen2 InSight"}
        Me.Gen2InSightEpcLengthCombo = New System.Windows.Forms.ComboBox() With {.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.Gen2InSightAsciiRadio = New System.Windows.Forms.RadioButton() With {.Text = "ASCII", .Bounds = New System.Drawing.Rectangle(120, 47, 80, 22)}
        Me.ActiveRadioButton = New System.Windows.Forms.RadioButton() With {.Text = "HEX", .Bounds = New System.Drawing.Rectangle(200, 47, 80, 22)}
        Me.Gen2InSightToolNameText = New System.Windows.Forms.TextBox()
        AddField(Me.FormatGroup, "EPC length", Me.Gen2InSightEpcLengthCombo, 0)
        AddField(Me.FormatGroup, "InSight tool", Me.Gen2InSightToolNameText, 2)
        Me.FormatGroup.Controls.AddRange(New System.Windows.Forms.Control() {Me.Gen2InSightAsciiRadio, Me.ActiveRadioButton})

        For Each group As System.Windows.Forms.GroupBox In New System.Windows.Forms.GroupBox() {Me.LabelGroup, Me.PreviewGroup, Me.SectionTwo, Me.LockGroup, Me.KillGroup, Me.Iso15693InSightGroup, Me.ClearGroup, Me.FormatGroup}
            group.Bounds = New System.Drawing.Rectangle(566, 30, 340, 380)
            Me.Controls.Add(group)
        Next
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.OptionsGroup, Me.ProfileGroup, Me.SettingsGroup, Me.ProfilesNavigator})
        Me.ClientSize = New System.Drawing.Size(912, 416)
        Me.Text = "Profiles"
    End Sub

    Private Sub AddField(ByVal group As System.Windows.Forms.Control, ByVal caption As String, ByVal field As System.Windows.Forms.Control, ByVal row As Integer, Optional ByVal column As String = Nothing)
        group.Controls.Add(New System.Windows.Forms.Label() With {.Text = caption, .AutoSize = True, .Location = New System.Drawing.Point(8, 23 + row * 27)})
        field.SetBounds(120, 20 + row * 27, 200, 21)
        group.Controls.Add(field)
        If column IsNot Nothing Then field.DataBindings.Add(If(TypeOf field Is System.Windows.Forms.CheckBox, "Checked", "Text"), Me.ProfilesBindingSource, column, True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
    End Sub
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents grpConfiguration As System.Windows.Forms.GroupBox
    Friend WithEvents grpData As System.Windows.Forms.GroupBox
    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents ProfilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfilesTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents ProfilesBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProfilesBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents btnSortID As System.Windows.Forms.Button
    Friend WithEvents btnSortDescription As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblReadPowerLabel As System.Windows.Forms.Label
    Friend WithEvents TagTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProfileDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelStopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelLengthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScanTimeOutTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScanRetriesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReadOnlyProfileCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProfileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BlockDataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnChangeData As System.Windows.Forms.Button
    Friend WithEvents ConstantBytesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataLengthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LockBlocksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents grpAvedroOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cboAvedroTreatmentType As System.Windows.Forms.ComboBox
    Friend WithEvents cboAvedroDisposableType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdoAvedroCountryCodeOther As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAvedroCountryCodeUniversal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAvedroCountryCodeInvalid As System.Windows.Forms.RadioButton
    Friend WithEvents txtAvedroCountryCodeOther As System.Windows.Forms.TextBox
    Friend WithEvents grpLORRATOR As System.Windows.Forms.GroupBox
    Friend WithEvents grpZalbeNex As System.Windows.Forms.GroupBox
    Friend WithEvents cboZalbeNexTagType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtZalbeNexLotNumber As System.Windows.Forms.TextBox
    Friend WithEvents grpiProof As System.Windows.Forms.GroupBox
    Friend WithEvents txtiProofInsightToolName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btniProofLoadData As System.Windows.Forms.Button
    Friend WithEvents ofdiProofCSVData As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grpUHFGen2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboUHFGen2Length As System.Windows.Forms.ComboBox
    Friend WithEvents radUHFGen2ASCII As System.Windows.Forms.RadioButton
    Friend WithEvents radUHFGen2HEX As System.Windows.Forms.RadioButton
    Friend WithEvents txtUHFGen2EPC As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grpUHFGen2InSight As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboUHFGen2InSightEPCLength As System.Windows.Forms.ComboBox
    Friend WithEvents radUHFGen2InSightASCII As System.Windows.Forms.RadioButton
    Friend WithEvents radUHFGen2InSightHEX As System.Windows.Forms.RadioButton
    Friend WithEvents txtUHFGen2InSightToolName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtReadPower As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radUHFGen2VariableEPC As System.Windows.Forms.RadioButton
    Friend WithEvents radUHFGen2ConstantEPC As System.Windows.Forms.RadioButton
    Friend WithEvents grpISO15693InSight As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rdoISO15693InSightASCII As System.Windows.Forms.RadioButton
    Friend WithEvents rdoISO15693InsightHex As System.Windows.Forms.RadioButton
    Friend WithEvents txtISO15693InSightToolName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboASPJJRFIDType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtZalbeNexBlockData As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtZalbeNexAFI As System.Windows.Forms.TextBox
End Class
