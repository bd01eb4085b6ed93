Imports Singletons

Partial Class frmVerify
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim PanelCaption3 As System.Windows.Forms.Label
        Dim PanelCaption4 As System.Windows.Forms.Label
        Dim PanelCaption5 As System.Windows.Forms.Label
        Dim PanelCaption1 As System.Windows.Forms.Label
        Dim PanelCaption8 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerify))
        Me.LabelsData = New LabelsDBDataSet()
        Me.ProfilesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ProfilesAdapter = New LabelsDBDataSetTableAdapters.ProfilesTableAdapter()
        Me.PrinterComboBox = New System.Windows.Forms.ComboBox()
        Me.TagTypeLabel = New System.Windows.Forms.Label()
        Me.LabelLengthLabel = New System.Windows.Forms.Label()
        Me.LabelSpeedLabel = New System.Windows.Forms.Label()
        Me.LabelStopLabel = New System.Windows.Forms.Label()
        Me.ScanRetriesLabel = New System.Windows.Forms.Label()
        Me.ScanTimeOutLabel = New System.Windows.Forms.Label()
        Me.ReadPowerLabel = New System.Windows.Forms.Label()
        Me.TagListBox = New System.Windows.Forms.ListBox()
        Me.PauseButton = New System.Windows.Forms.Button()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.LabelCountLabel = New System.Windows.Forms.Label()
        Me.FailedLabel = New System.Windows.Forms.Label()
        Me.ElapsedLabel = New System.Windows.Forms.Label()
        Me.TotalTagsLabel = New System.Windows.Forms.Label()
        Me.CaptionOneLabel = New System.Windows.Forms.Label()
        Me.CaptionFiveLabel = New System.Windows.Forms.Label()
        Me.CaptionSixLabel = New System.Windows.Forms.Label()
        Me.CaptionSevenLabel = New System.Windows.Forms.Label()
        Me.CaptionTwoLabel = New System.Windows.Forms.Label()
        Me.ProfileNameBox = New System.Windows.Forms.TextBox()
        Me.CaptionNineLabel = New System.Windows.Forms.Label()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.CaptionEightLabel = New System.Windows.Forms.Label()
        Me.BadTagLabel = New System.Windows.Forms.Label()
        Me.CaptionThreeLabel = New System.Windows.Forms.Label()
        Me.NoReadDataLabel = New System.Windows.Forms.Label()
        Me.CaptionFourLabel = New System.Windows.Forms.Label()
        Me.BadVerificationLabel = New System.Windows.Forms.Label()
        Me.SearchBox = New System.Windows.Forms.TextBox()
        Me.CaptionTenLabel = New System.Windows.Forms.Label()
        Me.CaptionElevenLabel = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.LogTableAdapter = New LabelsDBDataSetTableAdapters.LogTableTableAdapter()
        Me.PrimaryPanel = New System.Windows.Forms.Panel()
        Me.SecondaryPanel = New System.Windows.Forms.Panel()
        Me.TagDetailData = New TagDetailDS()
        PanelCaption1 = New System.Windows.Forms.Label()
        Dim PanelCaption6 As System.Windows.Forms.Label
        Dim PanelCaption7 As System.Windows.Forms.Label
        Dim PanelCaption2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        PanelCaption3 = New System.Windows.Forms.Label()
        PanelCaption4 = New System.Windows.Forms.Label()
        PanelCaption5 = New System.Windows.Forms.Label()
        PanelCaption6 = New System.Windows.Forms.Label()
        PanelCaption7 = New System.Windows.Forms.Label()
        PanelCaption8 = New System.Windows.Forms.Label()
        CType(Me.LabelsData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfilesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrimaryPanel.SuspendLayout()
        Me.SecondaryPanel.SuspendLayout()
        CType(Me.TagDetailData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCaption1
        '
        PanelCaption1.AutoSize = EmbeddedData.ReadInt32(24488) <> 0
        PanelCaption1.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24492), EmbeddedData.ReadInt32(24496))
        PanelCaption1.Name = EmbeddedStrings.ReadString(6091)
        PanelCaption1.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24500), EmbeddedData.ReadInt32(24504))
        PanelCaption1.TabIndex = EmbeddedData.ReadInt32(24508)
        PanelCaption1.Text = EmbeddedStrings.ReadString(6124)
        '
        'PanelCaption2
        '
        PanelCaption2.AutoSize = EmbeddedData.ReadInt32(24512) <> 0
        PanelCaption2.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24516), EmbeddedData.ReadInt32(24520))
        PanelCaption2.Name = EmbeddedStrings.ReadString(6151)
        PanelCaption2.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24524), EmbeddedData.ReadInt32(24528))
        PanelCaption2.TabIndex = EmbeddedData.ReadInt32(24532)
        PanelCaption2.Text = EmbeddedStrings.ReadString(6176)
        '
        'PanelCaption3
        '
        PanelCaption3.AutoSize = EmbeddedData.ReadInt32(24536) <> 0
        PanelCaption3.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24540), EmbeddedData.ReadInt32(24544))
        PanelCaption3.Name = EmbeddedStrings.ReadString(6317)
        PanelCaption3.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24548), EmbeddedData.ReadInt32(24552))
        PanelCaption3.TabIndex = EmbeddedData.ReadInt32(24556)
        PanelCaption3.Text = EmbeddedStrings.ReadString(6350)
        '
        'PanelCaption4
        '
        PanelCaption4.AutoSize = EmbeddedData.ReadInt32(24560) <> 0
        PanelCaption4.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24564), EmbeddedData.ReadInt32(24568))
        PanelCaption4.Name = EmbeddedStrings.ReadString(6375)
        PanelCaption4.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24572), EmbeddedData.ReadInt32(24576))
        PanelCaption4.TabIndex = EmbeddedData.ReadInt32(24580)
        PanelCaption4.Text = EmbeddedStrings.ReadString(6406)
        '
        'PanelCaption5
        '
        PanelCaption5.AutoSize = EmbeddedData.ReadInt32(24584) <> 0
        PanelCaption5.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24588), EmbeddedData.ReadInt32(24592))
        PanelCaption5.Name = EmbeddedStrings.ReadString(6431)
        PanelCaption5.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24596), EmbeddedData.ReadInt32(24600))
        PanelCaption5.TabIndex = EmbeddedData.ReadInt32(24604)
        PanelCaption5.Text = EmbeddedStrings.ReadString(6460)
        '
        'PanelCaption6
        '
        PanelCaption6.AutoSize = EmbeddedData.ReadInt32(24608) <> 0
        PanelCaption6.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24612), EmbeddedData.ReadInt32(24616))
        PanelCaption6.Name = EmbeddedStrings.ReadString(6195)
        PanelCaption6.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24620), EmbeddedData.ReadInt32(24624))
        PanelCaption6.TabIndex = EmbeddedData.ReadInt32(24628)
        PanelCaption6.Text = EmbeddedStrings.ReadString(6228)
        '
        'PanelCaption7
        '
        PanelCaption7.AutoSize = EmbeddedData.ReadInt32(24632) <> 0
        PanelCaption7.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24636), EmbeddedData.ReadInt32(24640))
        PanelCaption7.Name = EmbeddedStrings.ReadString(6255)
        PanelCaption7.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24644), EmbeddedData.ReadInt32(24648))
        PanelCaption7.TabIndex = EmbeddedData.ReadInt32(24652)
        PanelCaption7.Text = EmbeddedStrings.ReadString(6288)
        '
        'PanelCaption8
        '
        PanelCaption8.AutoSize = EmbeddedData.ReadInt32(24656) <> 0
        PanelCaption8.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24660), EmbeddedData.ReadInt32(24664))
        PanelCaption8.Name = EmbeddedStrings.ReadString(6483)
        PanelCaption8.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24668), EmbeddedData.ReadInt32(24672))
        PanelCaption8.TabIndex = EmbeddedData.ReadInt32(24676)
        PanelCaption8.Text = EmbeddedStrings.ReadString(6512)
        '
        'LabelsData
        '
        Me.LabelsData.DataSetName = EmbeddedStrings.ReadString(6636)
        Me.LabelsData.SchemaSerializationMode = CType(EmbeddedData.ReadInt32(24680), System.Data.SchemaSerializationMode)
        '
        'ProfilesBindingSource
        '
        Me.ProfilesBindingSource.AllowNew = EmbeddedData.ReadInt32(24684) <> 0
        Me.ProfilesBindingSource.DataMember = EmbeddedStrings.ReadString(6667)
        Me.ProfilesBindingSource.DataSource = Me.LabelsData
        Me.ProfilesBindingSource.Filter = EmbeddedStrings.ReadString(6684)
        Me.ProfilesBindingSource.Sort = EmbeddedStrings.ReadString(6731)
        '
        'ProfilesAdapter
        '
        Me.ProfilesAdapter.ClearBeforeFill = EmbeddedData.ReadInt32(24688) <> 0
        '
        'PrinterComboBox
        '
        Me.PrinterComboBox.DataSource = Me.ProfilesBindingSource
        Me.PrinterComboBox.DisplayMember = EmbeddedStrings.ReadString(6731)
        Me.PrinterComboBox.FormattingEnabled = EmbeddedData.ReadInt32(24692) <> 0
        Me.PrinterComboBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24696), EmbeddedData.ReadInt32(24700))
        Me.PrinterComboBox.Name = EmbeddedStrings.ReadString(6754)
        Me.PrinterComboBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24704), EmbeddedData.ReadInt32(24708))
        Me.PrinterComboBox.TabIndex = EmbeddedData.ReadInt32(24712)
        Me.PrinterComboBox.ValueMember = EmbeddedStrings.ReadString(6793)
        '
        'TagTypeLabel
        '
        Me.TagTypeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TagTypeLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(6821), EmbeddedData.ReadInt32(24716) <> 0))
        Me.TagTypeLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24720), EmbeddedData.ReadInt32(24724))
        Me.TagTypeLabel.Name = EmbeddedStrings.ReadString(6836)
        Me.TagTypeLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24728), EmbeddedData.ReadInt32(24732))
        Me.TagTypeLabel.TabIndex = EmbeddedData.ReadInt32(24736)
        '
        'LabelLengthLabel
        '
        Me.LabelLengthLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7117), EmbeddedData.ReadInt32(24740) <> 0))
        Me.LabelLengthLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24744), EmbeddedData.ReadInt32(24748))
        Me.LabelLengthLabel.Name = EmbeddedStrings.ReadString(7140)
        Me.LabelLengthLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24752), EmbeddedData.ReadInt32(24756))
        Me.LabelLengthLabel.TabIndex = EmbeddedData.ReadInt32(24760)
        '
        'LabelSpeedLabel
        '
        Me.LabelSpeedLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7175), EmbeddedData.ReadInt32(24764) <> 0))
        Me.LabelSpeedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24768), EmbeddedData.ReadInt32(24772))
        Me.LabelSpeedLabel.Name = EmbeddedStrings.ReadString(7196)
        Me.LabelSpeedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24776), EmbeddedData.ReadInt32(24780))
        Me.LabelSpeedLabel.TabIndex = EmbeddedData.ReadInt32(24784)
        '
        'LabelStopLabel
        '
        Me.LabelStopLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7229), EmbeddedData.ReadInt32(24788) <> 0))
        Me.LabelStopLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24792), EmbeddedData.ReadInt32(24796))
        Me.LabelStopLabel.Name = EmbeddedStrings.ReadString(7248)
        Me.LabelStopLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24800), EmbeddedData.ReadInt32(24804))
        Me.LabelStopLabel.TabIndex = EmbeddedData.ReadInt32(24808)
        '
        'ScanRetriesLabel
        '
        Me.ScanRetriesLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ScanRetriesLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(6863), EmbeddedData.ReadInt32(24812) <> 0))
        Me.ScanRetriesLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24816), EmbeddedData.ReadInt32(24820))
        Me.ScanRetriesLabel.Name = EmbeddedStrings.ReadString(6886)
        Me.ScanRetriesLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24824), EmbeddedData.ReadInt32(24828))
        Me.ScanRetriesLabel.TabIndex = EmbeddedData.ReadInt32(24832)
        '
        'ScanTimeOutLabel
        '
        Me.ScanTimeOutLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ScanTimeOutLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(6921), EmbeddedData.ReadInt32(24836) <> 0))
        Me.ScanTimeOutLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24840), EmbeddedData.ReadInt32(24844))
        Me.ScanTimeOutLabel.Name = EmbeddedStrings.ReadString(6944)
        Me.ScanTimeOutLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24848), EmbeddedData.ReadInt32(24852))
        Me.ScanTimeOutLabel.TabIndex = EmbeddedData.ReadInt32(24856)
        '
        'ReadPowerLabel
        '
        Me.ReadPowerLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ReadPowerLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7540), EmbeddedData.ReadInt32(24860) <> 0))
        Me.ReadPowerLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24864), EmbeddedData.ReadInt32(24868))
        Me.ReadPowerLabel.Name = EmbeddedStrings.ReadString(7559)
        Me.ReadPowerLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24872), EmbeddedData.ReadInt32(24876))
        Me.ReadPowerLabel.TabIndex = EmbeddedData.ReadInt32(24880)
        '
        'TagListBox
        '
        Me.TagListBox.FormattingEnabled = EmbeddedData.ReadInt32(24884) <> 0
        Me.TagListBox.HorizontalScrollbar = EmbeddedData.ReadInt32(24888) <> 0
        Me.TagListBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24892), EmbeddedData.ReadInt32(24896))
        Me.TagListBox.Name = EmbeddedStrings.ReadString(21600)
        Me.TagListBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24900), EmbeddedData.ReadInt32(24904))
        Me.TagListBox.TabIndex = EmbeddedData.ReadInt32(24908)
        '
        'PauseButton
        '
        Me.PauseButton.Enabled = EmbeddedData.ReadInt32(24912) <> 0
        Me.PauseButton.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(24916), CType(EmbeddedData.ReadInt32(24920), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(24924), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(24928)))
        Me.PauseButton.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24932), EmbeddedData.ReadInt32(24936))
        Me.PauseButton.Name = EmbeddedStrings.ReadString(7443)
        Me.PauseButton.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24940), EmbeddedData.ReadInt32(24944))
        Me.PauseButton.TabIndex = EmbeddedData.ReadInt32(24948)
        Me.PauseButton.Text = EmbeddedStrings.ReadString(7460)
        Me.PauseButton.UseVisualStyleBackColor = EmbeddedData.ReadInt32(24952) <> 0
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.Color.LimeGreen
        Me.ConfirmButton.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(24956), CType(EmbeddedData.ReadInt32(24960), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(24964), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(24968)))
        Me.ConfirmButton.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(24972), EmbeddedData.ReadInt32(24976))
        Me.ConfirmButton.Name = EmbeddedStrings.ReadString(6535)
        Me.ConfirmButton.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(24980), EmbeddedData.ReadInt32(24984))
        Me.ConfirmButton.TabIndex = EmbeddedData.ReadInt32(24988)
        Me.ConfirmButton.Text = EmbeddedStrings.ReadString(6552)
        Me.ConfirmButton.UseVisualStyleBackColor = EmbeddedData.ReadInt32(24992) <> 0
        '
        'LabelCountLabel
        '
        Me.LabelCountLabel.BackColor = System.Drawing.SystemColors.Window
        Me.LabelCountLabel.BorderStyle = CType(EmbeddedData.ReadInt32(24996), System.Windows.Forms.BorderStyle)
        Me.LabelCountLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25000), CType(EmbeddedData.ReadInt32(25004), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25008), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25012)))
        Me.LabelCountLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25016), EmbeddedData.ReadInt32(25020))
        Me.LabelCountLabel.Name = EmbeddedStrings.ReadString(28049)
        Me.LabelCountLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25024), EmbeddedData.ReadInt32(25028))
        Me.LabelCountLabel.TabIndex = EmbeddedData.ReadInt32(25032)
        Me.LabelCountLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.LabelCountLabel.TextAlign = CType(EmbeddedData.ReadInt32(25036), System.Drawing.ContentAlignment)
        '
        'FailedLabel
        '
        Me.FailedLabel.BackColor = System.Drawing.SystemColors.Window
        Me.FailedLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25040), System.Windows.Forms.BorderStyle)
        Me.FailedLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25044), CType(EmbeddedData.ReadInt32(25048), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25052), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25056)))
        Me.FailedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25060), EmbeddedData.ReadInt32(25064))
        Me.FailedLabel.Name = EmbeddedStrings.ReadString(28068)
        Me.FailedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25068), EmbeddedData.ReadInt32(25072))
        Me.FailedLabel.TabIndex = EmbeddedData.ReadInt32(25076)
        Me.FailedLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.FailedLabel.TextAlign = CType(EmbeddedData.ReadInt32(25080), System.Drawing.ContentAlignment)
        '
        'ElapsedLabel
        '
        Me.ElapsedLabel.BackColor = System.Drawing.SystemColors.Window
        Me.ElapsedLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25084), System.Windows.Forms.BorderStyle)
        Me.ElapsedLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25088), CType(EmbeddedData.ReadInt32(25092), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25096), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25100)))
        Me.ElapsedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25104), EmbeddedData.ReadInt32(25108))
        Me.ElapsedLabel.Name = EmbeddedStrings.ReadString(7741)
        Me.ElapsedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25112), EmbeddedData.ReadInt32(25116))
        Me.ElapsedLabel.TabIndex = EmbeddedData.ReadInt32(25120)
        Me.ElapsedLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.ElapsedLabel.TextAlign = CType(EmbeddedData.ReadInt32(25124), System.Drawing.ContentAlignment)
        '
        'TotalTagsLabel
        '
        Me.TotalTagsLabel.BackColor = System.Drawing.SystemColors.Window
        Me.TotalTagsLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25128), System.Windows.Forms.BorderStyle)
        Me.TotalTagsLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25132), CType(EmbeddedData.ReadInt32(25136), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25140), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25144)))
        Me.TotalTagsLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25148), EmbeddedData.ReadInt32(25152))
        Me.TotalTagsLabel.Name = EmbeddedStrings.ReadString(7716)
        Me.TotalTagsLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25156), EmbeddedData.ReadInt32(25160))
        Me.TotalTagsLabel.TabIndex = EmbeddedData.ReadInt32(25164)
        Me.TotalTagsLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.TotalTagsLabel.TextAlign = CType(EmbeddedData.ReadInt32(25168), System.Drawing.ContentAlignment)
        '
        'CaptionOneLabel
        '
        Me.CaptionOneLabel.AutoSize = EmbeddedData.ReadInt32(25172) <> 0
        Me.CaptionOneLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25176), EmbeddedData.ReadInt32(25180))
        Me.CaptionOneLabel.Name = EmbeddedStrings.ReadString(5655)
        Me.CaptionOneLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25184), EmbeddedData.ReadInt32(25188))
        Me.CaptionOneLabel.TabIndex = EmbeddedData.ReadInt32(25192)
        Me.CaptionOneLabel.Text = EmbeddedStrings.ReadString(7701)
        '
        'CaptionFiveLabel
        '
        Me.CaptionFiveLabel.AutoSize = EmbeddedData.ReadInt32(25196) <> 0
        Me.CaptionFiveLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25200), EmbeddedData.ReadInt32(25204))
        Me.CaptionFiveLabel.Name = EmbeddedStrings.ReadString(5681)
        Me.CaptionFiveLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25208), EmbeddedData.ReadInt32(25212))
        Me.CaptionFiveLabel.TabIndex = EmbeddedData.ReadInt32(25216)
        Me.CaptionFiveLabel.Text = EmbeddedStrings.ReadString(7671)
        '
        'CaptionSixLabel
        '
        Me.CaptionSixLabel.AutoSize = EmbeddedData.ReadInt32(25220) <> 0
        Me.CaptionSixLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25224), EmbeddedData.ReadInt32(25228))
        Me.CaptionSixLabel.Name = EmbeddedStrings.ReadString(7471)
        Me.CaptionSixLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25232), EmbeddedData.ReadInt32(25236))
        Me.CaptionSixLabel.TabIndex = EmbeddedData.ReadInt32(25240)
        Me.CaptionSixLabel.Text = EmbeddedStrings.ReadString(7639)
        '
        'CaptionSevenLabel
        '
        Me.CaptionSevenLabel.AutoSize = EmbeddedData.ReadInt32(25244) <> 0
        Me.CaptionSevenLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25248), EmbeddedData.ReadInt32(25252))
        Me.CaptionSevenLabel.Name = EmbeddedStrings.ReadString(7590)
        Me.CaptionSevenLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25256), EmbeddedData.ReadInt32(25260))
        Me.CaptionSevenLabel.TabIndex = EmbeddedData.ReadInt32(25264)
        Me.CaptionSevenLabel.Text = EmbeddedStrings.ReadString(7603)
        '
        'CaptionTwoLabel
        '
        Me.CaptionTwoLabel.AutoSize = EmbeddedData.ReadInt32(25268) <> 0
        Me.CaptionTwoLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25272), EmbeddedData.ReadInt32(25276))
        Me.CaptionTwoLabel.Name = EmbeddedStrings.ReadString(5625)
        Me.CaptionTwoLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25280), EmbeddedData.ReadInt32(25284))
        Me.CaptionTwoLabel.TabIndex = EmbeddedData.ReadInt32(25288)
        Me.CaptionTwoLabel.Text = EmbeddedStrings.ReadString(28016)
        '
        'ProfileNameBox
        '
        Me.ProfileNameBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25292), EmbeddedData.ReadInt32(25296))
        Me.ProfileNameBox.MaxLength = EmbeddedData.ReadInt32(25300)
        Me.ProfileNameBox.Name = EmbeddedStrings.ReadString(27995)
        Me.ProfileNameBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25304), EmbeddedData.ReadInt32(25308))
        Me.ProfileNameBox.TabIndex = EmbeddedData.ReadInt32(25312)
        '
        'CaptionNineLabel
        '
        Me.CaptionNineLabel.Anchor = CType(EmbeddedData.ReadInt32(25316), System.Windows.Forms.AnchorStyles)
        Me.CaptionNineLabel.AutoSize = EmbeddedData.ReadInt32(25320) <> 0
        Me.CaptionNineLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25324), EmbeddedData.ReadInt32(25328))
        Me.CaptionNineLabel.Name = EmbeddedStrings.ReadString(7658)
        Me.CaptionNineLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25332), EmbeddedData.ReadInt32(25336))
        Me.CaptionNineLabel.TabIndex = EmbeddedData.ReadInt32(25340)
        Me.CaptionNineLabel.Text = EmbeddedStrings.ReadString(30430)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Anchor = CType(EmbeddedData.ReadInt32(25344), System.Windows.Forms.AnchorStyles)
        Me.HeaderLabel.BackColor = System.Drawing.SystemColors.Window
        Me.HeaderLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25348), System.Windows.Forms.BorderStyle)
        Me.HeaderLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25352), CType(EmbeddedData.ReadInt32(25356), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25360), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25364)))
        Me.HeaderLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25368), EmbeddedData.ReadInt32(25372))
        Me.HeaderLabel.Name = EmbeddedStrings.ReadString(30451)
        Me.HeaderLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25376), EmbeddedData.ReadInt32(25380))
        Me.HeaderLabel.TabIndex = EmbeddedData.ReadInt32(25384)
        Me.HeaderLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.HeaderLabel.TextAlign = CType(EmbeddedData.ReadInt32(25388), System.Drawing.ContentAlignment)
        '
        'CaptionEightLabel
        '
        Me.CaptionEightLabel.Anchor = CType(EmbeddedData.ReadInt32(25392), System.Windows.Forms.AnchorStyles)
        Me.CaptionEightLabel.AutoSize = EmbeddedData.ReadInt32(25396) <> 0
        Me.CaptionEightLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25400), EmbeddedData.ReadInt32(25404))
        Me.CaptionEightLabel.Name = EmbeddedStrings.ReadString(7626)
        Me.CaptionEightLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25408), EmbeddedData.ReadInt32(25412))
        Me.CaptionEightLabel.TabIndex = EmbeddedData.ReadInt32(25416)
        Me.CaptionEightLabel.Text = EmbeddedStrings.ReadString(30472)
        '
        'BadTagLabel
        '
        Me.BadTagLabel.Anchor = CType(EmbeddedData.ReadInt32(25420), System.Windows.Forms.AnchorStyles)
        Me.BadTagLabel.BackColor = System.Drawing.SystemColors.Window
        Me.BadTagLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25424), System.Windows.Forms.BorderStyle)
        Me.BadTagLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25428), CType(EmbeddedData.ReadInt32(25432), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25436), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25440)))
        Me.BadTagLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25444), EmbeddedData.ReadInt32(25448))
        Me.BadTagLabel.Name = EmbeddedStrings.ReadString(30489)
        Me.BadTagLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25452), EmbeddedData.ReadInt32(25456))
        Me.BadTagLabel.TabIndex = EmbeddedData.ReadInt32(25460)
        Me.BadTagLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.BadTagLabel.TextAlign = CType(EmbeddedData.ReadInt32(25464), System.Drawing.ContentAlignment)
        '
        'CaptionThreeLabel
        '
        Me.CaptionThreeLabel.Anchor = CType(EmbeddedData.ReadInt32(25468), System.Windows.Forms.AnchorStyles)
        Me.CaptionThreeLabel.AutoSize = EmbeddedData.ReadInt32(25472) <> 0
        Me.CaptionThreeLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25476), EmbeddedData.ReadInt32(25480))
        Me.CaptionThreeLabel.Name = EmbeddedStrings.ReadString(5571)
        Me.CaptionThreeLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25484), EmbeddedData.ReadInt32(25488))
        Me.CaptionThreeLabel.TabIndex = EmbeddedData.ReadInt32(25492)
        Me.CaptionThreeLabel.Text = EmbeddedStrings.ReadString(30508)
        '
        'NoReadDataLabel
        '
        Me.NoReadDataLabel.Anchor = CType(EmbeddedData.ReadInt32(25496), System.Windows.Forms.AnchorStyles)
        Me.NoReadDataLabel.BackColor = System.Drawing.SystemColors.Window
        Me.NoReadDataLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25500), System.Windows.Forms.BorderStyle)
        Me.NoReadDataLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25504), CType(EmbeddedData.ReadInt32(25508), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25512), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25516)))
        Me.NoReadDataLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25520), EmbeddedData.ReadInt32(25524))
        Me.NoReadDataLabel.Name = EmbeddedStrings.ReadString(30535)
        Me.NoReadDataLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25528), EmbeddedData.ReadInt32(25532))
        Me.NoReadDataLabel.TabIndex = EmbeddedData.ReadInt32(25536)
        Me.NoReadDataLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.NoReadDataLabel.TextAlign = CType(EmbeddedData.ReadInt32(25540), System.Drawing.ContentAlignment)
        '
        'CaptionFourLabel
        '
        Me.CaptionFourLabel.Anchor = CType(EmbeddedData.ReadInt32(25544), System.Windows.Forms.AnchorStyles)
        Me.CaptionFourLabel.AutoSize = EmbeddedData.ReadInt32(25548) <> 0
        Me.CaptionFourLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25552), EmbeddedData.ReadInt32(25556))
        Me.CaptionFourLabel.Name = EmbeddedStrings.ReadString(5509)
        Me.CaptionFourLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25560), EmbeddedData.ReadInt32(25564))
        Me.CaptionFourLabel.TabIndex = EmbeddedData.ReadInt32(25568)
        Me.CaptionFourLabel.Text = EmbeddedStrings.ReadString(30562)
        '
        'BadVerificationLabel
        '
        Me.BadVerificationLabel.Anchor = CType(EmbeddedData.ReadInt32(25572), System.Windows.Forms.AnchorStyles)
        Me.BadVerificationLabel.BackColor = System.Drawing.SystemColors.Window
        Me.BadVerificationLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25576), System.Windows.Forms.BorderStyle)
        Me.BadVerificationLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25580), CType(EmbeddedData.ReadInt32(25584), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25588), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25592)))
        Me.BadVerificationLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25596), EmbeddedData.ReadInt32(25600))
        Me.BadVerificationLabel.Name = EmbeddedStrings.ReadString(30589)
        Me.BadVerificationLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25604), EmbeddedData.ReadInt32(25608))
        Me.BadVerificationLabel.TabIndex = EmbeddedData.ReadInt32(25612)
        Me.BadVerificationLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.BadVerificationLabel.TextAlign = CType(EmbeddedData.ReadInt32(25616), System.Drawing.ContentAlignment)
        '
        'SearchBox
        '
        Me.SearchBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25620), EmbeddedData.ReadInt32(25624))
        Me.SearchBox.MaxLength = EmbeddedData.ReadInt32(25628)
        Me.SearchBox.Name = EmbeddedStrings.ReadString(27919)
        Me.SearchBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25632), EmbeddedData.ReadInt32(25636))
        Me.SearchBox.TabIndex = EmbeddedData.ReadInt32(25640)
        '
        'CaptionTenLabel
        '
        Me.CaptionTenLabel.AutoSize = EmbeddedData.ReadInt32(25644) <> 0
        Me.CaptionTenLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25648), EmbeddedData.ReadInt32(25652))
        Me.CaptionTenLabel.Name = EmbeddedStrings.ReadString(7686)
        Me.CaptionTenLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25656), EmbeddedData.ReadInt32(25660))
        Me.CaptionTenLabel.TabIndex = EmbeddedData.ReadInt32(25664)
        Me.CaptionTenLabel.Text = EmbeddedStrings.ReadString(27958)
        '
        'CaptionElevenLabel
        '
        Me.CaptionElevenLabel.Anchor = CType(EmbeddedData.ReadInt32(25668), System.Windows.Forms.AnchorStyles)
        Me.CaptionElevenLabel.AutoSize = EmbeddedData.ReadInt32(25672) <> 0
        Me.CaptionElevenLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25676), EmbeddedData.ReadInt32(25680))
        Me.CaptionElevenLabel.Name = EmbeddedStrings.ReadString(22582)
        Me.CaptionElevenLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25684), EmbeddedData.ReadInt32(25688))
        Me.CaptionElevenLabel.TabIndex = EmbeddedData.ReadInt32(25692)
        Me.CaptionElevenLabel.Text = EmbeddedStrings.ReadString(7810)
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType(EmbeddedData.ReadInt32(25696), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.BackColor = System.Drawing.SystemColors.Window
        Me.HintLabel.BorderStyle = CType(EmbeddedData.ReadInt32(25700), System.Windows.Forms.BorderStyle)
        Me.HintLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(25704), CType(EmbeddedData.ReadInt32(25708), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(25712), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(25716)))
        Me.HintLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25720), EmbeddedData.ReadInt32(25724))
        Me.HintLabel.Name = EmbeddedStrings.ReadString(7821)
        Me.HintLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25728), EmbeddedData.ReadInt32(25732))
        Me.HintLabel.TabIndex = EmbeddedData.ReadInt32(25736)
        Me.HintLabel.Text = EmbeddedStrings.ReadString(7836)
        Me.HintLabel.TextAlign = CType(EmbeddedData.ReadInt32(25740), System.Drawing.ContentAlignment)
        '
        'LogTableAdapter
        '
        Me.LogTableAdapter.ClearBeforeFill = EmbeddedData.ReadInt32(25744) <> 0
        '
        'PrimaryPanel
        '
        Me.PrimaryPanel.BackColor = System.Drawing.SystemColors.Control
        Me.PrimaryPanel.BorderStyle = CType(EmbeddedData.ReadInt32(25748), System.Windows.Forms.BorderStyle)
        Me.PrimaryPanel.Controls.Add(Me.LabelLengthLabel)
        Me.PrimaryPanel.Controls.Add(PanelCaption8)
        Me.PrimaryPanel.Controls.Add(Me.SearchBox)
        Me.PrimaryPanel.Controls.Add(Me.ScanTimeOutLabel)
        Me.PrimaryPanel.Controls.Add(Me.ReadPowerLabel)
        Me.PrimaryPanel.Controls.Add(Me.CaptionTwoLabel)
        Me.PrimaryPanel.Controls.Add(Me.PrinterComboBox)
        Me.PrimaryPanel.Controls.Add(Me.ScanRetriesLabel)
        Me.PrimaryPanel.Controls.Add(PanelCaption7)
        Me.PrimaryPanel.Controls.Add(Me.TagTypeLabel)
        Me.PrimaryPanel.Controls.Add(Me.CaptionTenLabel)
        Me.PrimaryPanel.Controls.Add(Me.ProfileNameBox)
        Me.PrimaryPanel.Controls.Add(PanelCaption1)
        Me.PrimaryPanel.Controls.Add(PanelCaption6)
        Me.PrimaryPanel.Controls.Add(PanelCaption5)
        Me.PrimaryPanel.Controls.Add(PanelCaption2)
        Me.PrimaryPanel.Controls.Add(Me.LabelStopLabel)
        Me.PrimaryPanel.Controls.Add(PanelCaption4)
        Me.PrimaryPanel.Controls.Add(Me.LabelSpeedLabel)
        Me.PrimaryPanel.Controls.Add(PanelCaption3)
        Me.PrimaryPanel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25752), EmbeddedData.ReadInt32(25756))
        Me.PrimaryPanel.Name = EmbeddedStrings.ReadString(5483)
        Me.PrimaryPanel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25760), EmbeddedData.ReadInt32(25764))
        Me.PrimaryPanel.TabIndex = EmbeddedData.ReadInt32(25768)
        '
        'SecondaryPanel
        '
        Me.SecondaryPanel.BackColor = System.Drawing.SystemColors.Control
        Me.SecondaryPanel.BorderStyle = CType(EmbeddedData.ReadInt32(25772), System.Windows.Forms.BorderStyle)
        Me.SecondaryPanel.Controls.Add(Me.TotalTagsLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionSevenLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionElevenLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionFiveLabel)
        Me.SecondaryPanel.Controls.Add(Me.BadVerificationLabel)
        Me.SecondaryPanel.Controls.Add(Me.FailedLabel)
        Me.SecondaryPanel.Controls.Add(Me.HintLabel)
        Me.SecondaryPanel.Controls.Add(Me.LabelCountLabel)
        Me.SecondaryPanel.Controls.Add(Me.HeaderLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionOneLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionFourLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionSixLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionNineLabel)
        Me.SecondaryPanel.Controls.Add(Me.ElapsedLabel)
        Me.SecondaryPanel.Controls.Add(Me.BadTagLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionThreeLabel)
        Me.SecondaryPanel.Controls.Add(Me.CaptionEightLabel)
        Me.SecondaryPanel.Controls.Add(Me.NoReadDataLabel)
        Me.SecondaryPanel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(25776), EmbeddedData.ReadInt32(25780))
        Me.SecondaryPanel.Name = EmbeddedStrings.ReadString(5496)
        Me.SecondaryPanel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(25784), EmbeddedData.ReadInt32(25788))
        Me.SecondaryPanel.TabIndex = EmbeddedData.ReadInt32(25792)
        '
        'TagDetailData
        '
        Me.TagDetailData.DataSetName = EmbeddedStrings.ReadString(28866)
        Me.TagDetailData.SchemaSerializationMode = CType(EmbeddedData.ReadInt32(25796), System.Data.SchemaSerializationMode)
        '
        'frmVerify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(EmbeddedData.ReadSingle(25800), EmbeddedData.ReadSingle(25804))
        Me.AutoScaleMode = CType(EmbeddedData.ReadInt32(25808), System.Windows.Forms.AutoScaleMode)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(EmbeddedData.ReadInt32(25812), EmbeddedData.ReadInt32(25816))
        Me.Controls.Add(Me.SecondaryPanel)
        Me.Controls.Add(Me.PauseButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.TagListBox)
        Me.Controls.Add(Me.PrimaryPanel)
        Me.FormBorderStyle = CType(EmbeddedData.ReadInt32(25820), System.Windows.Forms.FormBorderStyle)
        Me.Icon = CType(resources.GetObject(EmbeddedStrings.ReadString(7894)), System.Drawing.Icon)
        Me.Name = EmbeddedStrings.ReadString(30626)
        Me.Text = EmbeddedStrings.ReadString(30645)
        CType(Me.LabelsData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfilesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimaryPanel.ResumeLayout(EmbeddedData.ReadInt32(25824) <> 0)
        Me.PrimaryPanel.PerformLayout()
        Me.SecondaryPanel.ResumeLayout(EmbeddedData.ReadInt32(25828) <> 0)
        Me.SecondaryPanel.PerformLayout()
        CType(Me.TagDetailData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(EmbeddedData.ReadInt32(25832) <> 0)

    End Sub

End Class
