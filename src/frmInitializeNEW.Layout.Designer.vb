Imports Singletons

Partial Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim Label5, Label6, Label7, Label1, Label8 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInitializeNEW))
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.ResultList = New System.Windows.Forms.ListBox()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RefreshTimer = FormsTimerFactory.Invoke(Me._components)
        Me.LabelsDataSet = LabelsDataSetFactory.Invoke()
        Me.LabelsBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        Me.ProfilesAdapter = ProfilesAdapterFactory.Invoke()
        Me.LanguageComboBox = New System.Windows.Forms.ComboBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.NoteLabel = New System.Windows.Forms.Label()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.InputTextBox = New System.Windows.Forms.TextBox()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.SerialLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.KeyLabel = New System.Windows.Forms.Label()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.CountLabel2 = New System.Windows.Forms.Label()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.ProgressLabel = New System.Windows.Forms.Label()
        Me.SearchTextBox = New System.Windows.Forms.TextBox()
        Me.ErrorLabel = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.WarningLabel = New System.Windows.Forms.Label()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.LocaleLabel = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.RowsLabel = New System.Windows.Forms.Label()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.CaptionLabel = New System.Windows.Forms.Label()
        Me.LogAdapter = LogAdapterFactory.Invoke()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.SidePanel = New System.Windows.Forms.Panel()
        Me.FooterPanel = New System.Windows.Forms.Panel()
        Me.ImageBox = New System.Windows.Forms.PictureBox()
        Label1 = New System.Windows.Forms.Label()
        Dim Label3, Label4 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Me.StatusBar.SuspendLayout()
        CType(Me.LabelsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.ImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = EmbeddedData.ReadInt32(10052) <> 0
        Label1.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10056), EmbeddedData.ReadInt32(10060))
        Label1.Name = EmbeddedStrings.ReadString(6091)
        Label1.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10064), EmbeddedData.ReadInt32(10068))
        Label1.TabIndex = EmbeddedData.ReadInt32(10072)
        Label1.Text = EmbeddedStrings.ReadString(6124)
        '
        'Label2
        '
        Label2.AutoSize = EmbeddedData.ReadInt32(10076) <> 0
        Label2.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10080), EmbeddedData.ReadInt32(10084))
        Label2.Name = EmbeddedStrings.ReadString(6151)
        Label2.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10088), EmbeddedData.ReadInt32(10092))
        Label2.TabIndex = EmbeddedData.ReadInt32(10096)
        Label2.Text = EmbeddedStrings.ReadString(6176)
        '
        'Label3
        '
        Label3.AutoSize = EmbeddedData.ReadInt32(10100) <> 0
        Label3.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10104), EmbeddedData.ReadInt32(10108))
        Label3.Name = EmbeddedStrings.ReadString(6195)
        Label3.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10112), EmbeddedData.ReadInt32(10116))
        Label3.TabIndex = EmbeddedData.ReadInt32(10120)
        Label3.Text = EmbeddedStrings.ReadString(6228)
        '
        'Label4
        '
        Label4.AutoSize = EmbeddedData.ReadInt32(10124) <> 0
        Label4.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10128), EmbeddedData.ReadInt32(10132))
        Label4.Name = EmbeddedStrings.ReadString(6255)
        Label4.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10136), EmbeddedData.ReadInt32(10140))
        Label4.TabIndex = EmbeddedData.ReadInt32(10144)
        Label4.Text = EmbeddedStrings.ReadString(6288)
        '
        'Label5
        '
        Label5.AutoSize = EmbeddedData.ReadInt32(10148) <> 0
        Label5.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10152), EmbeddedData.ReadInt32(10156))
        Label5.Name = EmbeddedStrings.ReadString(6317)
        Label5.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10160), EmbeddedData.ReadInt32(10164))
        Label5.TabIndex = EmbeddedData.ReadInt32(10168)
        Label5.Text = EmbeddedStrings.ReadString(6350)
        '
        'Label6
        '
        Label6.AutoSize = EmbeddedData.ReadInt32(10172) <> 0
        Label6.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10176), EmbeddedData.ReadInt32(10180))
        Label6.Name = EmbeddedStrings.ReadString(6375)
        Label6.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10184), EmbeddedData.ReadInt32(10188))
        Label6.TabIndex = EmbeddedData.ReadInt32(10192)
        Label6.Text = EmbeddedStrings.ReadString(6406)
        '
        'Label7
        '
        Label7.AutoSize = EmbeddedData.ReadInt32(10196) <> 0
        Label7.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10200), EmbeddedData.ReadInt32(10204))
        Label7.Name = EmbeddedStrings.ReadString(6431)
        Label7.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10208), EmbeddedData.ReadInt32(10212))
        Label7.TabIndex = EmbeddedData.ReadInt32(10216)
        Label7.Text = EmbeddedStrings.ReadString(6460)
        '
        'Label8
        '
        Label8.AutoSize = EmbeddedData.ReadInt32(10220) <> 0
        Label8.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10224), EmbeddedData.ReadInt32(10228))
        Label8.Name = EmbeddedStrings.ReadString(6483)
        Label8.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10232), EmbeddedData.ReadInt32(10236))
        Label8.TabIndex = EmbeddedData.ReadInt32(10240)
        Label8.Text = EmbeddedStrings.ReadString(6512)
        '
        'ConfirmButton
        '
        ButtonBackColorSetter.Invoke(Me.ConfirmButton, LimeGreenColor.Invoke())
        Me.ConfirmButton.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(10244), CType(EmbeddedData.ReadInt32(10248), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(10252), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(10256)))
        Me.ConfirmButton.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10260), EmbeddedData.ReadInt32(10264))
        Me.ConfirmButton.Name = EmbeddedStrings.ReadString(6535)
        Me.ConfirmButton.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10268), EmbeddedData.ReadInt32(10272))
        Me.ConfirmButton.TabIndex = EmbeddedData.ReadInt32(10276)
        Me.ConfirmButton.Text = EmbeddedStrings.ReadString(6552)
        Me.ConfirmButton.UseVisualStyleBackColor = EmbeddedData.ReadInt32(10280) <> 0
        '
        'ResultList
        '
        Me.ResultList.FormattingEnabled = EmbeddedData.ReadInt32(10284) <> 0
        ListBoxScrollbarSetter.Invoke(Me.ResultList, EmbeddedData.ReadInt32(10288) <> 0)
        Me.ResultList.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10292), EmbeddedData.ReadInt32(10296))
        Me.ResultList.Name = EmbeddedStrings.ReadString(6563)
        Me.ResultList.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10300), EmbeddedData.ReadInt32(10304))
        Me.ResultList.TabIndex = EmbeddedData.ReadInt32(10308)
        '
        'StatusBar
        '
        Dim statusItems(EmbeddedData.ReadInt32(10312) - 1) As System.Windows.Forms.ToolStripItem
        statusItems(EmbeddedData.ReadInt32(10316)) = Me.StatusLabel
        Me.StatusBar.Items.AddRange(statusItems)
        Me.StatusBar.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10320), EmbeddedData.ReadInt32(10324))
        Me.StatusBar.Name = EmbeddedStrings.ReadString(6586)
        Me.StatusBar.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10328), EmbeddedData.ReadInt32(10332))
        Me.StatusBar.TabIndex = EmbeddedData.ReadInt32(10336)
        Me.StatusBar.Text = EmbeddedStrings.ReadString(6586)
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = EmbeddedStrings.ReadString(6611)
        Me.StatusLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10340), EmbeddedData.ReadInt32(10344))
        '
        'LabelsDataSet
        '
        Me.LabelsDataSet.DataSetName = EmbeddedStrings.ReadString(6636)
        Me.LabelsDataSet.SchemaSerializationMode = CType(EmbeddedData.ReadInt32(10348), System.Data.SchemaSerializationMode)
        '
        'LabelsBindingSource
        '
        Me.LabelsBindingSource.DataMember = EmbeddedStrings.ReadString(6667)
        Me.LabelsBindingSource.DataSource = Me.LabelsDataSet
        Me.LabelsBindingSource.Filter = EmbeddedStrings.ReadString(6684)
        Me.LabelsBindingSource.Sort = EmbeddedStrings.ReadString(6731)
        '
        'ProfilesAdapter
        '
        Me.ProfilesAdapter.ClearBeforeFill = EmbeddedData.ReadInt32(10352) <> 0
        '
        'LanguageComboBox
        '
        Me.LanguageComboBox.DataSource = Me.LabelsBindingSource
        Me.LanguageComboBox.DisplayMember = EmbeddedStrings.ReadString(6731)
        Me.LanguageComboBox.FormattingEnabled = EmbeddedData.ReadInt32(10356) <> 0
        Me.LanguageComboBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10360), EmbeddedData.ReadInt32(10364))
        Me.LanguageComboBox.Name = EmbeddedStrings.ReadString(6754)
        Me.LanguageComboBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10368), EmbeddedData.ReadInt32(10372))
        Me.LanguageComboBox.TabIndex = EmbeddedData.ReadInt32(10376)
        Me.LanguageComboBox.ValueMember = EmbeddedStrings.ReadString(6793)
        '
        'TitleLabel
        '
        Me.TitleLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(6821), EmbeddedData.ReadInt32(10380) <> 0))
        Me.TitleLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10384), EmbeddedData.ReadInt32(10388))
        Me.TitleLabel.Name = EmbeddedStrings.ReadString(6836)
        Me.TitleLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10392), EmbeddedData.ReadInt32(10396))
        Me.TitleLabel.TabIndex = EmbeddedData.ReadInt32(10400)
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(6863), EmbeddedData.ReadInt32(10404) <> 0))
        Me.SubtitleLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10408), EmbeddedData.ReadInt32(10412))
        Me.SubtitleLabel.Name = EmbeddedStrings.ReadString(6886)
        Me.SubtitleLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10416), EmbeddedData.ReadInt32(10420))
        Me.SubtitleLabel.TabIndex = EmbeddedData.ReadInt32(10424)
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(6921), EmbeddedData.ReadInt32(10428) <> 0))
        Me.DescriptionLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10432), EmbeddedData.ReadInt32(10436))
        Me.DescriptionLabel.Name = EmbeddedStrings.ReadString(6944)
        Me.DescriptionLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10440), EmbeddedData.ReadInt32(10444))
        Me.DescriptionLabel.TabIndex = EmbeddedData.ReadInt32(10448)
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = EmbeddedData.ReadInt32(10452) <> 0
        Me.NoteLabel.BackColor = ControlSystemColor.Invoke()
        Me.NoteLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10456), EmbeddedData.ReadInt32(10460))
        Me.NoteLabel.Name = EmbeddedStrings.ReadString(6979)
        Me.NoteLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10464), EmbeddedData.ReadInt32(10468))
        Me.NoteLabel.TabIndex = EmbeddedData.ReadInt32(10472)
        Me.NoteLabel.Text = EmbeddedStrings.ReadString(6996)
        '
        'OptionsGroup
        '
        Me.OptionsGroup.BackColor = ControlSystemColor.Invoke()
        Me.OptionsGroup.Controls.Add(Me.InputTextBox)
        Me.OptionsGroup.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10476), EmbeddedData.ReadInt32(10480))
        Me.OptionsGroup.Name = EmbeddedStrings.ReadString(7011)
        Me.OptionsGroup.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10484), EmbeddedData.ReadInt32(10488))
        Me.OptionsGroup.TabIndex = EmbeddedData.ReadInt32(10492)
        Me.OptionsGroup.TabStop = EmbeddedData.ReadInt32(10496) <> 0
        Me.OptionsGroup.Text = EmbeddedStrings.ReadString(7026)
        '
        'InputTextBox
        '
        Me.InputTextBox.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(7065), EmbeddedData.ReadInt32(10500) <> 0))
        Me.InputTextBox.Dock = CType(EmbeddedData.ReadInt32(10504), System.Windows.Forms.DockStyle)
        Me.InputTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10508), EmbeddedData.ReadInt32(10512))
        Me.InputTextBox.Multiline = EmbeddedData.ReadInt32(10516) <> 0
        Me.InputTextBox.Name = EmbeddedStrings.ReadString(7084)
        Me.InputTextBox.ReadOnly = EmbeddedData.ReadInt32(10520) <> 0
        Me.InputTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10524), EmbeddedData.ReadInt32(10528))
        Me.InputTextBox.TabIndex = EmbeddedData.ReadInt32(10532)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(7117), EmbeddedData.ReadInt32(10536) <> 0))
        Me.HeaderLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10540), EmbeddedData.ReadInt32(10544))
        Me.HeaderLabel.Name = EmbeddedStrings.ReadString(7140)
        Me.HeaderLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10548), EmbeddedData.ReadInt32(10552))
        Me.HeaderLabel.TabIndex = EmbeddedData.ReadInt32(10556)
        '
        'FooterLabel
        '
        Me.FooterLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(7175), EmbeddedData.ReadInt32(10560) <> 0))
        Me.FooterLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10564), EmbeddedData.ReadInt32(10568))
        Me.FooterLabel.Name = EmbeddedStrings.ReadString(7196)
        Me.FooterLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10572), EmbeddedData.ReadInt32(10576))
        Me.FooterLabel.TabIndex = EmbeddedData.ReadInt32(10580)
        '
        'SerialLabel
        '
        Me.SerialLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(7229), EmbeddedData.ReadInt32(10584) <> 0))
        Me.SerialLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10588), EmbeddedData.ReadInt32(10592))
        Me.SerialLabel.Name = EmbeddedStrings.ReadString(7248)
        Me.SerialLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10596), EmbeddedData.ReadInt32(10600))
        Me.SerialLabel.TabIndex = EmbeddedData.ReadInt32(10604)
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10608), EmbeddedData.ReadInt32(10612))
        Me.NameTextBox.MaxLength = EmbeddedData.ReadInt32(10616)
        Me.NameTextBox.Name = EmbeddedStrings.ReadString(7279)
        Me.NameTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10620), EmbeddedData.ReadInt32(10624))
        Me.NameTextBox.TabIndex = EmbeddedData.ReadInt32(10628)
        '
        'PathTextBox
        '
        Me.PathTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10632), EmbeddedData.ReadInt32(10636))
        Me.PathTextBox.MaxLength = EmbeddedData.ReadInt32(10640)
        Me.PathTextBox.Name = EmbeddedStrings.ReadString(7300)
        Me.PathTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10644), EmbeddedData.ReadInt32(10648))
        Me.PathTextBox.TabIndex = EmbeddedData.ReadInt32(10652)
        '
        'KeyTextBox
        '
        Me.KeyTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10656), EmbeddedData.ReadInt32(10660))
        Me.KeyTextBox.MaxLength = EmbeddedData.ReadInt32(10664)
        Me.KeyTextBox.Name = EmbeddedStrings.ReadString(7327)
        Me.KeyTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10668), EmbeddedData.ReadInt32(10672))
        Me.KeyTextBox.TabIndex = EmbeddedData.ReadInt32(10676)
        '
        'KeyLabel
        '
        Me.KeyLabel.AutoSize = EmbeddedData.ReadInt32(10680) <> 0
        Me.KeyLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10684), EmbeddedData.ReadInt32(10688))
        Me.KeyLabel.Name = EmbeddedStrings.ReadString(5655)
        Me.KeyLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10692), EmbeddedData.ReadInt32(10696))
        Me.KeyLabel.TabIndex = EmbeddedData.ReadInt32(10700)
        Me.KeyLabel.Text = EmbeddedStrings.ReadString(7354)
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = EmbeddedData.ReadInt32(10704) <> 0
        Me.ValueLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10708), EmbeddedData.ReadInt32(10712))
        Me.ValueLabel.Name = EmbeddedStrings.ReadString(5625)
        Me.ValueLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10716), EmbeddedData.ReadInt32(10720))
        Me.ValueLabel.TabIndex = EmbeddedData.ReadInt32(10724)
        Me.ValueLabel.Text = EmbeddedStrings.ReadString(7379)
        '
        'CountLabel2
        '
        Me.CountLabel2.AutoSize = EmbeddedData.ReadInt32(10728) <> 0
        Me.CountLabel2.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10732), EmbeddedData.ReadInt32(10736))
        Me.CountLabel2.Name = EmbeddedStrings.ReadString(5681)
        Me.CountLabel2.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10740), EmbeddedData.ReadInt32(10744))
        Me.CountLabel2.TabIndex = EmbeddedData.ReadInt32(10748)
        Me.CountLabel2.Text = EmbeddedStrings.ReadString(7404)
        '
        'ActionButton
        '
        ControlEnabledSetter.Invoke(Me.ActionButton, EmbeddedData.ReadInt32(10752) <> 0)
        Me.ActionButton.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(10756), CType(EmbeddedData.ReadInt32(10760), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(10764), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(10768)))
        Me.ActionButton.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10772), EmbeddedData.ReadInt32(10776))
        Me.ActionButton.Name = EmbeddedStrings.ReadString(7443)
        Me.ActionButton.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10780), EmbeddedData.ReadInt32(10784))
        Me.ActionButton.TabIndex = EmbeddedData.ReadInt32(10788)
        Me.ActionButton.Text = EmbeddedStrings.ReadString(7460)
        Me.ActionButton.UseVisualStyleBackColor = EmbeddedData.ReadInt32(10792) <> 0
        '
        'ProgressLabel
        '
        Me.ProgressLabel.AutoSize = EmbeddedData.ReadInt32(10796) <> 0
        Me.ProgressLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10800), EmbeddedData.ReadInt32(10804))
        Me.ProgressLabel.Name = EmbeddedStrings.ReadString(7471)
        Me.ProgressLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10808), EmbeddedData.ReadInt32(10812))
        Me.ProgressLabel.TabIndex = EmbeddedData.ReadInt32(10816)
        Me.ProgressLabel.Text = EmbeddedStrings.ReadString(7484)
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10820), EmbeddedData.ReadInt32(10824))
        Me.SearchTextBox.MaxLength = EmbeddedData.ReadInt32(10828)
        Me.SearchTextBox.Name = EmbeddedStrings.ReadString(7511)
        Me.SearchTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10832), EmbeddedData.ReadInt32(10836))
        Me.SearchTextBox.TabIndex = EmbeddedData.ReadInt32(10840)
        '
        'ErrorLabel
        '
        Me.ErrorLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.LabelsBindingSource, EmbeddedStrings.ReadString(7540), EmbeddedData.ReadInt32(10844) <> 0))
        Me.ErrorLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10848), EmbeddedData.ReadInt32(10852))
        Me.ErrorLabel.Name = EmbeddedStrings.ReadString(7559)
        Me.ErrorLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10856), EmbeddedData.ReadInt32(10860))
        Me.ErrorLabel.TabIndex = EmbeddedData.ReadInt32(10864)
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = EmbeddedData.ReadInt32(10868) <> 0
        Me.InfoLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10872), EmbeddedData.ReadInt32(10876))
        Me.InfoLabel.Name = EmbeddedStrings.ReadString(7590)
        Me.InfoLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10880), EmbeddedData.ReadInt32(10884))
        Me.InfoLabel.TabIndex = EmbeddedData.ReadInt32(10888)
        Me.InfoLabel.Text = EmbeddedStrings.ReadString(7603)
        '
        'WarningLabel
        '
        Me.WarningLabel.AutoSize = EmbeddedData.ReadInt32(10892) <> 0
        Me.WarningLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10896), EmbeddedData.ReadInt32(10900))
        Me.WarningLabel.Name = EmbeddedStrings.ReadString(7626)
        Me.WarningLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10904), EmbeddedData.ReadInt32(10908))
        Me.WarningLabel.TabIndex = EmbeddedData.ReadInt32(10912)
        Me.WarningLabel.Text = EmbeddedStrings.ReadString(7639)
        '
        'TimeLabel
        '
        Me.TimeLabel.AutoSize = EmbeddedData.ReadInt32(10916) <> 0
        Me.TimeLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10920), EmbeddedData.ReadInt32(10924))
        Me.TimeLabel.Name = EmbeddedStrings.ReadString(7658)
        Me.TimeLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10928), EmbeddedData.ReadInt32(10932))
        Me.TimeLabel.TabIndex = EmbeddedData.ReadInt32(10936)
        Me.TimeLabel.Text = EmbeddedStrings.ReadString(7671)
        '
        'DateLabel
        '
        Me.DateLabel.AutoSize = EmbeddedData.ReadInt32(10940) <> 0
        Me.DateLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10944), EmbeddedData.ReadInt32(10948))
        Me.DateLabel.Name = EmbeddedStrings.ReadString(7686)
        Me.DateLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10952), EmbeddedData.ReadInt32(10956))
        Me.DateLabel.TabIndex = EmbeddedData.ReadInt32(10960)
        Me.DateLabel.Text = EmbeddedStrings.ReadString(7701)
        '
        'LocaleLabel
        '
        Me.LocaleLabel.BackColor = WhiteColor.Invoke()
        Me.LocaleLabel.BorderStyle = CType(EmbeddedData.ReadInt32(10964), System.Windows.Forms.BorderStyle)
        Me.LocaleLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(10968), CType(EmbeddedData.ReadInt32(10972), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(10976), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(10980)))
        Me.LocaleLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(10984), EmbeddedData.ReadInt32(10988))
        Me.LocaleLabel.Name = EmbeddedStrings.ReadString(7716)
        Me.LocaleLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(10992), EmbeddedData.ReadInt32(10996))
        Me.LocaleLabel.TabIndex = EmbeddedData.ReadInt32(11000)
        Me.LocaleLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.LocaleLabel.TextAlign = CType(EmbeddedData.ReadInt32(11004), System.Drawing.ContentAlignment)
        '
        'CountLabel
        '
        Me.CountLabel.BackColor = WhiteColor.Invoke()
        Me.CountLabel.BorderStyle = CType(EmbeddedData.ReadInt32(11008), System.Windows.Forms.BorderStyle)
        Me.CountLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(11012), CType(EmbeddedData.ReadInt32(11016), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(11020), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(11024)))
        Me.CountLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11028), EmbeddedData.ReadInt32(11032))
        Me.CountLabel.Name = EmbeddedStrings.ReadString(7741)
        Me.CountLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11036), EmbeddedData.ReadInt32(11040))
        Me.CountLabel.TabIndex = EmbeddedData.ReadInt32(11044)
        Me.CountLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.CountLabel.TextAlign = CType(EmbeddedData.ReadInt32(11048), System.Drawing.ContentAlignment)
        '
        'RowsLabel
        '
        Me.RowsLabel.BackColor = WhiteColor.Invoke()
        Me.RowsLabel.BorderStyle = CType(EmbeddedData.ReadInt32(11052), System.Windows.Forms.BorderStyle)
        Me.RowsLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(11056), CType(EmbeddedData.ReadInt32(11060), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(11064), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(11068)))
        Me.RowsLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11072), EmbeddedData.ReadInt32(11076))
        Me.RowsLabel.Name = EmbeddedStrings.ReadString(7762)
        Me.RowsLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11080), EmbeddedData.ReadInt32(11084))
        Me.RowsLabel.TabIndex = EmbeddedData.ReadInt32(11088)
        Me.RowsLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.RowsLabel.TextAlign = CType(EmbeddedData.ReadInt32(11092), System.Drawing.ContentAlignment)
        '
        'SummaryLabel
        '
        Me.SummaryLabel.BackColor = WhiteColor.Invoke()
        Me.SummaryLabel.BorderStyle = CType(EmbeddedData.ReadInt32(11096), System.Windows.Forms.BorderStyle)
        Me.SummaryLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(11100), CType(EmbeddedData.ReadInt32(11104), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(11108), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(11112)))
        Me.SummaryLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11116), EmbeddedData.ReadInt32(11120))
        Me.SummaryLabel.Name = EmbeddedStrings.ReadString(7785)
        Me.SummaryLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11124), EmbeddedData.ReadInt32(11128))
        Me.SummaryLabel.TabIndex = EmbeddedData.ReadInt32(11132)
        Me.SummaryLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.SummaryLabel.TextAlign = CType(EmbeddedData.ReadInt32(11136), System.Drawing.ContentAlignment)
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = EmbeddedData.ReadInt32(11140) <> 0
        Me.HintLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11144), EmbeddedData.ReadInt32(11148))
        Me.HintLabel.Name = EmbeddedStrings.ReadString(5571)
        Me.HintLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11152), EmbeddedData.ReadInt32(11156))
        Me.HintLabel.TabIndex = EmbeddedData.ReadInt32(11160)
        Me.HintLabel.Text = EmbeddedStrings.ReadString(7810)
        '
        'CaptionLabel
        '
        Me.CaptionLabel.BackColor = WhiteColor.Invoke()
        Me.CaptionLabel.BorderStyle = CType(EmbeddedData.ReadInt32(11164), System.Windows.Forms.BorderStyle)
        Me.CaptionLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(11168), CType(EmbeddedData.ReadInt32(11172), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(11176), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(11180)))
        Me.CaptionLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11184), EmbeddedData.ReadInt32(11188))
        Me.CaptionLabel.Name = EmbeddedStrings.ReadString(7821)
        Me.CaptionLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11192), EmbeddedData.ReadInt32(11196))
        Me.CaptionLabel.TabIndex = EmbeddedData.ReadInt32(11200)
        Me.CaptionLabel.Text = EmbeddedStrings.ReadString(7836)
        Me.CaptionLabel.TextAlign = CType(EmbeddedData.ReadInt32(11204), System.Drawing.ContentAlignment)
        '
        'LogAdapter
        '
        Me.LogAdapter.ClearBeforeFill = EmbeddedData.ReadInt32(11208) <> 0
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = ControlSystemColor.Invoke()
        Me.MainPanel.BorderStyle = CType(EmbeddedData.ReadInt32(11212), System.Windows.Forms.BorderStyle)
        Me.MainPanel.Controls.Add(Me.HintLabel)
        Me.MainPanel.Controls.Add(Me.CaptionLabel)
        Me.MainPanel.Controls.Add(Me.LocaleLabel)
        Me.MainPanel.Controls.Add(Me.InfoLabel)
        Me.MainPanel.Controls.Add(Me.DateLabel)
        Me.MainPanel.Controls.Add(Me.SummaryLabel)
        Me.MainPanel.Controls.Add(Me.CountLabel)
        Me.MainPanel.Controls.Add(Me.WarningLabel)
        Me.MainPanel.Controls.Add(Me.TimeLabel)
        Me.MainPanel.Controls.Add(Me.RowsLabel)
        Me.MainPanel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11216), EmbeddedData.ReadInt32(11220))
        Me.MainPanel.Name = EmbeddedStrings.ReadString(5483)
        Me.MainPanel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11224), EmbeddedData.ReadInt32(11228))
        Me.MainPanel.TabIndex = EmbeddedData.ReadInt32(11232)
        '
        'SidePanel
        '
        Me.SidePanel.BackColor = ControlSystemColor.Invoke()
        Me.SidePanel.BorderStyle = CType(EmbeddedData.ReadInt32(11236), System.Windows.Forms.BorderStyle)
        Me.SidePanel.Controls.Add(Me.PathTextBox)
        Me.SidePanel.Controls.Add(Me.NameTextBox)
        Me.SidePanel.Controls.Add(Me.CountLabel2)
        Me.SidePanel.Controls.Add(Me.KeyTextBox)
        Me.SidePanel.Controls.Add(Me.ValueLabel)
        Me.SidePanel.Controls.Add(Me.ProgressLabel)
        Me.SidePanel.Controls.Add(Me.SearchTextBox)
        Me.SidePanel.Controls.Add(Me.KeyLabel)
        Me.SidePanel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11240), EmbeddedData.ReadInt32(11244))
        Me.SidePanel.Name = EmbeddedStrings.ReadString(7863)
        Me.SidePanel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11248), EmbeddedData.ReadInt32(11252))
        Me.SidePanel.TabIndex = EmbeddedData.ReadInt32(11256)
        '
        'FooterPanel
        '
        Me.FooterPanel.BackColor = ControlSystemColor.Invoke()
        Me.FooterPanel.BorderStyle = CType(EmbeddedData.ReadInt32(11260), System.Windows.Forms.BorderStyle)
        Me.FooterPanel.Controls.Add(Me.LanguageComboBox)
        Me.FooterPanel.Controls.Add(Me.SerialLabel)
        Me.FooterPanel.Controls.Add(Label8)
        Me.FooterPanel.Controls.Add(Me.HeaderLabel)
        Me.FooterPanel.Controls.Add(Label1)
        Me.FooterPanel.Controls.Add(Label5)
        Me.FooterPanel.Controls.Add(Me.ErrorLabel)
        Me.FooterPanel.Controls.Add(Label4)
        Me.FooterPanel.Controls.Add(Me.TitleLabel)
        Me.FooterPanel.Controls.Add(Me.FooterLabel)
        Me.FooterPanel.Controls.Add(Label2)
        Me.FooterPanel.Controls.Add(Me.DescriptionLabel)
        Me.FooterPanel.Controls.Add(Label7)
        Me.FooterPanel.Controls.Add(Label6)
        Me.FooterPanel.Controls.Add(Me.SubtitleLabel)
        Me.FooterPanel.Controls.Add(Label3)
        Me.FooterPanel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11264), EmbeddedData.ReadInt32(11268))
        Me.FooterPanel.Name = EmbeddedStrings.ReadString(5496)
        Me.FooterPanel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11272), EmbeddedData.ReadInt32(11276))
        Me.FooterPanel.TabIndex = EmbeddedData.ReadInt32(11280)
        '
        'ImageBox
        '
        Me.ImageBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(11284), EmbeddedData.ReadInt32(11288))
        Me.ImageBox.Name = EmbeddedStrings.ReadString(13267)
        Me.ImageBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(11292), EmbeddedData.ReadInt32(11296))
        Me.ImageBox.SizeMode = CType(EmbeddedData.ReadInt32(11300), System.Windows.Forms.PictureBoxSizeMode)
        Me.ImageBox.TabIndex = EmbeddedData.ReadInt32(11304)
        Me.ImageBox.TabStop = EmbeddedData.ReadInt32(11308) <> 0
        ControlVisibilitySetter.Invoke(Me.ImageBox, EmbeddedData.ReadInt32(11312) <> 0)
        '
        'frmInitializeNEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(EmbeddedData.ReadSingle(11316), EmbeddedData.ReadSingle(11320))
        Me.AutoScaleMode = CType(EmbeddedData.ReadInt32(11324), System.Windows.Forms.AutoScaleMode)
        FormBackColorSetter.Invoke(Me, WindowSystemColor.Invoke())
        ControlBackgroundImageSetter.Invoke(Me, ApexBackgroundImage.Invoke())
        Me.ClientSize = New System.Drawing.Size(EmbeddedData.ReadInt32(11328), EmbeddedData.ReadInt32(11332))
        Me.Controls.Add(Me.ImageBox)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.FooterPanel)
        Me.Controls.Add(Me.SidePanel)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.ActionButton)
        Me.Controls.Add(Me.OptionsGroup)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.ResultList)
        Me.Controls.Add(Me.ConfirmButton)
        Me.FormBorderStyle = CType(EmbeddedData.ReadInt32(11336), System.Windows.Forms.FormBorderStyle)
        Me.Icon = CType(resources.GetObject(EmbeddedStrings.ReadString(7894)), System.Drawing.Icon)
        Me.Name = EmbeddedStrings.ReadString(13288)
        Me.StartPosition = CType(EmbeddedData.ReadInt32(11340), System.Windows.Forms.FormStartPosition)
        Me.Text = EmbeddedStrings.ReadString(7942)
        Me.StatusBar.ResumeLayout(EmbeddedData.ReadInt32(11344) <> 0)
        Me.StatusBar.PerformLayout()
        CType(Me.LabelsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(EmbeddedData.ReadInt32(11348) <> 0)
        Me.OptionsGroup.PerformLayout()
        Me.MainPanel.ResumeLayout(EmbeddedData.ReadInt32(11352) <> 0)
        Me.MainPanel.PerformLayout()
        Me.SidePanel.ResumeLayout(EmbeddedData.ReadInt32(11356) <> 0)
        Me.SidePanel.PerformLayout()
        Me.FooterPanel.ResumeLayout(EmbeddedData.ReadInt32(11360) <> 0)
        Me.FooterPanel.PerformLayout()
        CType(Me.ImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(EmbeddedData.ReadInt32(11364) <> 0)
        Me.PerformLayout()

    End Sub
End Class
