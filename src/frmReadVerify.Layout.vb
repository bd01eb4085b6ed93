Imports Singletons

Partial Class frmReadVerify
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every control on the form and wires the profile bindings. Each layout number, flag
    ''' and text is read from EmbeddedData or EmbeddedStrings at a fixed offset, so changing an
    ''' offset changes what that property receives. The debugger steps over this method rather than
    ''' into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeControls()
        ' The container owns ProfilesBindingSource, which is passed to it on construction, so
        ' disposing _components also disposes the binding source.
        Me._components = New System.ComponentModel.Container()
        ' _resultList is placed directly on the form rather than in a panel, and nothing in this
        ' method adds items to it, so the list starts empty.
        Me._resultList = New System.Windows.Forms.ListBox()
        ' The typed DataSet starts empty and nothing in this method fills it. The combo box and
        ' bound labels have no rows until a Fill runs on ProfilesAdapter.
        Me.LabelsData = New LabelsDBDataSet()
        ' The binding source is created with no source or member. Both are assigned further down,
        ' after LabelsData exists and while both objects are inside BeginInit, so nothing resolves
        ' against an unset source.
        Me.ProfilesBindingSource = New System.Windows.Forms.BindingSource(Me._components)
        ' ClearBeforeFill, set below, decides whether each Fill empties the Profiles table first.
        ' When it is False, a refill merges into the rows already loaded.
        Me.ProfilesAdapter = New LabelsDBDataSetTableAdapters.ProfilesTableAdapter()
        ' The combo box and the seven detail labels created below all read from
        ' ProfilesBindingSource rather than from LabelsData directly. That way they share a single
        ' current row.
        Me.ProfileNameComboBox = New System.Windows.Forms.ComboBox()
        ' Panel1 ends up holding eighteen children: the profile combo box, the seven bound detail
        ' labels, the eight captions, Label10 and VerificationNameTextBox.
        Me.Panel1 = New System.Windows.Forms.Panel()
        ' Neither text box on the form is data-bound, so what the operator types is held only in
        ' each box's Text property and is read back through these fields.
        Me.VerificationNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ReadPowerLabel = New System.Windows.Forms.Label()
        Me.ScanTimeOutLabel = New System.Windows.Forms.Label()
        Me.ScanRetriesLabel = New System.Windows.Forms.Label()
        Me.LabelStopLabel = New System.Windows.Forms.Label()
        Me.LabelSpeedLabel = New System.Windows.Forms.Label()
        Me.LabelLengthLabel = New System.Windows.Forms.Label()
        Me.TagTypeLabel = New System.Windows.Forms.Label()
        Me.RollQtyTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PauseButton = New System.Windows.Forms.Button()
        Me.StartButton = New System.Windows.Forms.Button()
        ' Panel2 ends up holding ten labels: five captions, each added just before a white-backed
        ' value label for the time or one of the four counters.
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TotalTagsLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PassedLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FailedLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PFailedLabel = New System.Windows.Forms.Label()
        ' LogTableAdapter only receives its ClearBeforeFill flag in this method. No control is
        ' bound to it, and nothing here fills or updates through it.
        Me.LogTableAdapter = New LabelsDBDataSetTableAdapters.LogTableTableAdapter()
        Me.TagIdLabel = New System.Windows.Forms.Label()
        ' The strip's only item, ProcessStatusLabel, is a ToolStripItem and not a Control. It is
        ' attached through StatusStrip.Items further down and never appears in any Controls
        ' collection.
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ProcessStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        ' The captions are locals. After this method they are reachable only through
        ' Panel1.Controls, never by field name.
        Dim LabelLengthCaption, LabelSpeedCaption, LabelStopCaption As System.Windows.Forms.Label
        Dim ProfileNameCaption As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim VerificationNameCaption, ScanRetriesCaption, ScanTimeOutCaption As System.Windows.Forms.Label
        Dim TagTypeCaption As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        ' Two captions are created in their declarations and the other six here. Either way, all
        ' eight exist before the first property assignment below, which would otherwise throw
        ' NullReferenceException.
        LabelLengthCaption = New System.Windows.Forms.Label()
        LabelSpeedCaption = New System.Windows.Forms.Label()
        LabelStopCaption = New System.Windows.Forms.Label()
        ScanRetriesCaption = New System.Windows.Forms.Label()
        ScanTimeOutCaption = New System.Windows.Forms.Label()
        VerificationNameCaption = New System.Windows.Forms.Label()
        ' BeginInit and SuspendLayout hold back binding resolution and layout while properties are
        ' set. Each is paired with EndInit or ResumeLayout at the end of the method. Dropping a
        ' pair lets bindings resolve against a half-built DataSet, or re-lays out controls after
        ' every assignment.
        CType(Me.LabelsData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfilesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        ' The panels suspend before the form and resume before it at the end, so each container's
        ' layout is held until its own children are complete.
        Me.Panel2.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProfileNameCaption
        '
        ProfileNameCaption.AutoSize = EmbeddedData.ReadInt32(20808) <> 0
        ' Each caption block reads six consecutive Int32 values four offsets apart, in the order
        ' AutoSize, X, Y, width, height and tab index. For this caption they run from 20808 to
        ' 20828.
        ProfileNameCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20812), EmbeddedData.ReadInt32(20816))
        ' Name is the key under which Panel1.Controls can look up this caption, because no field
        ' keeps a reference to it.
        ProfileNameCaption.Name = EmbeddedStrings.ReadString(6091)
        ' With AutoSize True, a label resizes itself to fit its text, so the stored size holds
        ' only when the AutoSize value is zero. The Text assignment two lines down triggers that
        ' resize.
        ProfileNameCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20820), EmbeddedData.ReadInt32(20824))
        ' A label never takes focus itself. Its TabIndex matters only for a mnemonic in its text,
        ' which moves focus to the next control in tab order within the same container.
        ProfileNameCaption.TabIndex = EmbeddedData.ReadInt32(20828)
        ProfileNameCaption.Text = EmbeddedStrings.ReadString(6124)
        '
        'TagTypeCaption
        '
        TagTypeCaption.AutoSize = EmbeddedData.ReadInt32(20832) <> 0
        ' The offsets continue without a gap: TagTypeCaption starts at 20832, four after
        ' ProfileNameCaption's last read at 20828. Adding a property therefore means choosing an
        ' unused offset, because reusing one hands two properties the same value.
        TagTypeCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20836), EmbeddedData.ReadInt32(20840))
        TagTypeCaption.Name = EmbeddedStrings.ReadString(6151)
        TagTypeCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20844), EmbeddedData.ReadInt32(20848))
        TagTypeCaption.TabIndex = EmbeddedData.ReadInt32(20852)
        TagTypeCaption.Text = EmbeddedStrings.ReadString(6176)
        '
        'LabelLengthCaption
        '
        LabelLengthCaption.AutoSize = EmbeddedData.ReadInt32(20856) <> 0
        LabelLengthCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20860), EmbeddedData.ReadInt32(20864))
        ' String offsets do not follow the data offsets and are not sequential between blocks.
        ' This caption's name and text come from 6317 and 27847, so each string is found only by
        ' its own number.
        LabelLengthCaption.Name = EmbeddedStrings.ReadString(6317)
        LabelLengthCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20868), EmbeddedData.ReadInt32(20872))
        LabelLengthCaption.TabIndex = EmbeddedData.ReadInt32(20876)
        LabelLengthCaption.Text = EmbeddedStrings.ReadString(27847)
        '
        'LabelSpeedCaption
        '
        LabelSpeedCaption.AutoSize = EmbeddedData.ReadInt32(20880) <> 0
        LabelSpeedCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20884), EmbeddedData.ReadInt32(20888))
        LabelSpeedCaption.Name = EmbeddedStrings.ReadString(6375)
        LabelSpeedCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20892), EmbeddedData.ReadInt32(20896))
        LabelSpeedCaption.TabIndex = EmbeddedData.ReadInt32(20900)
        LabelSpeedCaption.Text = EmbeddedStrings.ReadString(6406)
        '
        'LabelStopCaption
        '
        LabelStopCaption.AutoSize = EmbeddedData.ReadInt32(20904) <> 0
        LabelStopCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20908), EmbeddedData.ReadInt32(20912))
        LabelStopCaption.Name = EmbeddedStrings.ReadString(6431)
        LabelStopCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20916), EmbeddedData.ReadInt32(20920))
        LabelStopCaption.TabIndex = EmbeddedData.ReadInt32(20924)
        LabelStopCaption.Text = EmbeddedStrings.ReadString(6460)
        '
        'ScanRetriesCaption
        '
        ScanRetriesCaption.AutoSize = EmbeddedData.ReadInt32(20928) <> 0
        ' The two scan captions are added to Panel1 just before their bound labels, in a different
        ' order from these blocks. Add order sets only z-order, while TabIndex decides keyboard
        ' order.
        ScanRetriesCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20932), EmbeddedData.ReadInt32(20936))
        ScanRetriesCaption.Name = EmbeddedStrings.ReadString(6195)
        ScanRetriesCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20940), EmbeddedData.ReadInt32(20944))
        ScanRetriesCaption.TabIndex = EmbeddedData.ReadInt32(20948)
        ScanRetriesCaption.Text = EmbeddedStrings.ReadString(6228)
        '
        'ScanTimeOutCaption
        '
        ScanTimeOutCaption.AutoSize = EmbeddedData.ReadInt32(20952) <> 0
        ScanTimeOutCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20956), EmbeddedData.ReadInt32(20960))
        ScanTimeOutCaption.Name = EmbeddedStrings.ReadString(6255)
        ScanTimeOutCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20964), EmbeddedData.ReadInt32(20968))
        ScanTimeOutCaption.TabIndex = EmbeddedData.ReadInt32(20972)
        ScanTimeOutCaption.Text = EmbeddedStrings.ReadString(6288)
        '
        'VerificationNameCaption
        '
        VerificationNameCaption.AutoSize = EmbeddedData.ReadInt32(20976) <> 0
        VerificationNameCaption.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(20980), EmbeddedData.ReadInt32(20984))
        VerificationNameCaption.Name = EmbeddedStrings.ReadString(6483)
        VerificationNameCaption.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(20988), EmbeddedData.ReadInt32(20992))
        VerificationNameCaption.TabIndex = EmbeddedData.ReadInt32(20996)
        ' VerificationNameCaption is the last of the eight caption blocks. Its run ends at 20996,
        ' and the list box continues at 21000.
        VerificationNameCaption.Text = EmbeddedStrings.ReadString(6512)
        '
        '_resultList
        '
        Me._resultList.FormattingEnabled = EmbeddedData.ReadInt32(21000) <> 0
        ' This location is measured from the form's client area, because the list box is added
        ' straight to the form. The captions above are positioned relative to Panel1 instead.
        Me._resultList.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21004), EmbeddedData.ReadInt32(21008))
        Me._resultList.Name = EmbeddedStrings.ReadString(6563)
        Me._resultList.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21012), EmbeddedData.ReadInt32(21016))
        ' This TabIndex is compared only with the form's other direct children, including Panel1
        ' and Panel2 as whole groups, not with controls inside the panels.
        Me._resultList.TabIndex = EmbeddedData.ReadInt32(21020)
        '
        'LabelsData
        '
        Me.LabelsData.DataSetName = EmbeddedStrings.ReadString(6636)
        ' CType to an enum does not check that the value is a defined member, so a bad stored
        ' integer passes silently. SchemaSerializationMode governs whether the typed schema is
        ' written when the DataSet is serialized.
        Me.LabelsData.SchemaSerializationMode = CType(EmbeddedData.ReadInt32(21024), System.Data.SchemaSerializationMode)
        '
        'ProfilesBindingSource
        '
        Me.ProfilesBindingSource.DataMember = EmbeddedStrings.ReadString(6667)
        ' DataMember is set before DataSource. Inside BeginInit the binding source waits until
        ' EndInit to resolve the member, filter and sort against LabelsData.
        Me.ProfilesBindingSource.DataSource = Me.LabelsData
        ' The filter limits which profile rows reach the combo box and the detail labels. It must
        ' be a valid DataView row filter expression for the bound table, or applying it throws.
        Me.ProfilesBindingSource.Filter = EmbeddedStrings.ReadString(27874)
        ' Sort and the combo box's DisplayMember read the same string, so the list is ordered by
        ' the column it shows.
        Me.ProfilesBindingSource.Sort = EmbeddedStrings.ReadString(6731)
        '
        'ProfilesAdapter
        '
        Me.ProfilesAdapter.ClearBeforeFill = EmbeddedData.ReadInt32(21028) <> 0
        '
        'ProfileNameComboBox
        '
        Me.ProfileNameComboBox.DataSource = Me.ProfilesBindingSource
        ' The combo box takes ProfilesBindingSource as its data source. Choosing an entry
        ' therefore moves the binding source's current row, and every label bound to the same
        ' source follows it.
        Me.ProfileNameComboBox.DisplayMember = EmbeddedStrings.ReadString(6731)
        ' Boolean properties are stored as integers here, and any nonzero value becomes True.
        Me.ProfileNameComboBox.FormattingEnabled = EmbeddedData.ReadInt32(21032) <> 0
        Me.ProfileNameComboBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21036), EmbeddedData.ReadInt32(21040))
        Me.ProfileNameComboBox.Name = EmbeddedStrings.ReadString(6754)
        ' A standard combo box sets its own height from its font, so the stored height has little
        ' effect compared with the width.
        Me.ProfileNameComboBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21044), EmbeddedData.ReadInt32(21048))
        ' Within Panel1 the combo box and VerificationNameTextBox are the only focusable children,
        ' so this value and the text box's TabIndex alone decide which of the two is reached
        ' first.
        Me.ProfileNameComboBox.TabIndex = EmbeddedData.ReadInt32(21052)
        ' SelectedValue returns this column of the chosen row, not the displayed text.
        Me.ProfileNameComboBox.ValueMember = EmbeddedStrings.ReadString(6793)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        ' Panel1 and Panel2 each read their own border style, while both take the same
        ' SystemColors.Control background assigned just above.
        Me.Panel1.BorderStyle = CType(EmbeddedData.ReadInt32(21056), System.Windows.Forms.BorderStyle)
        ' Controls added earlier sit higher in Panel1's z-order, which decides which one is drawn
        ' on top where any overlap.
        Me.Panel1.Controls.Add(Me.VerificationNameTextBox)
        Me.Panel1.Controls.Add(VerificationNameCaption)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ReadPowerLabel)
        Me.Panel1.Controls.Add(ScanTimeOutCaption)
        Me.Panel1.Controls.Add(Me.ScanTimeOutLabel)
        Me.Panel1.Controls.Add(ScanRetriesCaption)
        Me.Panel1.Controls.Add(Me.ScanRetriesLabel)
        Me.Panel1.Controls.Add(LabelStopCaption)
        Me.Panel1.Controls.Add(Me.LabelStopLabel)
        Me.Panel1.Controls.Add(LabelSpeedCaption)
        Me.Panel1.Controls.Add(Me.LabelSpeedLabel)
        Me.Panel1.Controls.Add(LabelLengthCaption)
        Me.Panel1.Controls.Add(Me.LabelLengthLabel)
        Me.Panel1.Controls.Add(TagTypeCaption)
        Me.Panel1.Controls.Add(Me.TagTypeLabel)
        Me.Panel1.Controls.Add(Me.ProfileNameComboBox)
        Me.Panel1.Controls.Add(ProfileNameCaption)
        ' Panel1's Location is in form coordinates. Every child keeps the location set in its own
        ' block, measured from Panel1's top-left corner, so moving the panel moves the whole group
        ' together.
        Me.Panel1.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21060), EmbeddedData.ReadInt32(21064))
        Me.Panel1.Name = EmbeddedStrings.ReadString(5483)
        Me.Panel1.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21068), EmbeddedData.ReadInt32(21072))
        ' Panel1's TabIndex places the whole group in the form's tab order. Focus enters the
        ' panel, walks its children by their own TabIndex values, then moves on.
        Me.Panel1.TabIndex = EmbeddedData.ReadInt32(21076)
        '
        'VerificationNameTextBox
        '
        Me.VerificationNameTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21080), EmbeddedData.ReadInt32(21084))
        ' MaxLength caps only what the operator types. Text assigned from code is not truncated,
        ' and a stored value of zero removes the cap.
        Me.VerificationNameTextBox.MaxLength = EmbeddedData.ReadInt32(21088)
        Me.VerificationNameTextBox.Name = EmbeddedStrings.ReadString(27919)
        Me.VerificationNameTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21092), EmbeddedData.ReadInt32(21096))
        Me.VerificationNameTextBox.TabIndex = EmbeddedData.ReadInt32(21100)
        '
        'Label10
        '
        Me.Label10.AutoSize = EmbeddedData.ReadInt32(21104) <> 0
        Me.Label10.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21108), EmbeddedData.ReadInt32(21112))
        Me.Label10.Name = EmbeddedStrings.ReadString(7686)
        Me.Label10.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21116), EmbeddedData.ReadInt32(21120))
        Me.Label10.TabIndex = EmbeddedData.ReadInt32(21124)
        ' Label10 is a field, unlike the eight local captions in the same panel, so its text can
        ' still be changed through the field after construction.
        Me.Label10.Text = EmbeddedStrings.ReadString(27958)
        '
        'ReadPowerLabel
        '
        Me.ReadPowerLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7540), EmbeddedData.ReadInt32(21128) <> 0))
        ' The binding added above ties the property named by string 6812 to one column of the
        ' binding source's current row. Its last argument, when True, lets the column value pass
        ' through formatting and type conversion before display.
        Me.ReadPowerLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21132), EmbeddedData.ReadInt32(21136))
        Me.ReadPowerLabel.Name = EmbeddedStrings.ReadString(7559)
        Me.ReadPowerLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21140), EmbeddedData.ReadInt32(21144))
        Me.ReadPowerLabel.TabIndex = EmbeddedData.ReadInt32(21148)
        '
        'ScanTimeOutLabel
        '
        Me.ScanTimeOutLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(6921), EmbeddedData.ReadInt32(21152) <> 0))
        ' All seven detail labels bind the same property name and differ only in their column
        ' string and formatting flag. A column name the bound table lacks makes the binding throw
        ' ArgumentException when it resolves.
        Me.ScanTimeOutLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21156), EmbeddedData.ReadInt32(21160))
        Me.ScanTimeOutLabel.Name = EmbeddedStrings.ReadString(6944)
        Me.ScanTimeOutLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21164), EmbeddedData.ReadInt32(21168))
        ' None of the bound labels sets AutoSize, so each keeps its stored size whatever the bound
        ' value's length. Text that does not fit is wrapped or cut off at the label's bounds.
        Me.ScanTimeOutLabel.TabIndex = EmbeddedData.ReadInt32(21172)
        '
        'ScanRetriesLabel
        '
        Me.ScanRetriesLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(6863), EmbeddedData.ReadInt32(21176) <> 0))
        Me.ScanRetriesLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21180), EmbeddedData.ReadInt32(21184))
        Me.ScanRetriesLabel.Name = EmbeddedStrings.ReadString(6886)
        Me.ScanRetriesLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21188), EmbeddedData.ReadInt32(21192))
        Me.ScanRetriesLabel.TabIndex = EmbeddedData.ReadInt32(21196)
        '
        'LabelStopLabel
        '
        Me.LabelStopLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7229), EmbeddedData.ReadInt32(21200) <> 0))
        ' Every detail label follows the binding source's current row, so all seven change
        ' together when the combo box selection moves to another profile.
        Me.LabelStopLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21204), EmbeddedData.ReadInt32(21208))
        Me.LabelStopLabel.Name = EmbeddedStrings.ReadString(7248)
        Me.LabelStopLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21212), EmbeddedData.ReadInt32(21216))
        Me.LabelStopLabel.TabIndex = EmbeddedData.ReadInt32(21220)
        '
        'LabelSpeedLabel
        '
        Me.LabelSpeedLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7175), EmbeddedData.ReadInt32(21224) <> 0))
        Me.LabelSpeedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21228), EmbeddedData.ReadInt32(21232))
        Me.LabelSpeedLabel.Name = EmbeddedStrings.ReadString(7196)
        Me.LabelSpeedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21236), EmbeddedData.ReadInt32(21240))
        Me.LabelSpeedLabel.TabIndex = EmbeddedData.ReadInt32(21244)
        '
        'LabelLengthLabel
        '
        Me.LabelLengthLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(7117), EmbeddedData.ReadInt32(21248) <> 0))
        Me.LabelLengthLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21252), EmbeddedData.ReadInt32(21256))
        Me.LabelLengthLabel.Name = EmbeddedStrings.ReadString(7140)
        Me.LabelLengthLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21260), EmbeddedData.ReadInt32(21264))
        Me.LabelLengthLabel.TabIndex = EmbeddedData.ReadInt32(21268)
        '
        'TagTypeLabel
        '
        Me.TagTypeLabel.DataBindings.Add(New System.Windows.Forms.Binding(EmbeddedStrings.ReadString(6812), Me.ProfilesBindingSource, EmbeddedStrings.ReadString(6821), EmbeddedData.ReadInt32(21272) <> 0))
        Me.TagTypeLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21276), EmbeddedData.ReadInt32(21280))
        Me.TagTypeLabel.Name = EmbeddedStrings.ReadString(6836)
        Me.TagTypeLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21284), EmbeddedData.ReadInt32(21288))
        Me.TagTypeLabel.TabIndex = EmbeddedData.ReadInt32(21292)
        '
        'RollQtyTextBox
        '
        Me.RollQtyTextBox.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21296), EmbeddedData.ReadInt32(21300))
        ' As with the name box, this limits only the length of the typed quantity, not its
        ' content.
        Me.RollQtyTextBox.MaxLength = EmbeddedData.ReadInt32(21304)
        ' RollQtyTextBox sits directly on the form, outside both panels, so its TabIndex orders it
        ' among the panels, buttons and list box.
        Me.RollQtyTextBox.Name = EmbeddedStrings.ReadString(27995)
        Me.RollQtyTextBox.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21308), EmbeddedData.ReadInt32(21312))
        Me.RollQtyTextBox.TabIndex = EmbeddedData.ReadInt32(21316)
        '
        'Label2
        '
        Me.Label2.AutoSize = EmbeddedData.ReadInt32(21320) <> 0
        ' Label2 and TagIdLabel use SystemColors.Control, while the form itself is set to
        ' SystemColors.Window. They therefore show a different background from the form unless the
        ' two system colours match.
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21324), EmbeddedData.ReadInt32(21328))
        Me.Label2.Name = EmbeddedStrings.ReadString(5625)
        Me.Label2.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21332), EmbeddedData.ReadInt32(21336))
        Me.Label2.TabIndex = EmbeddedData.ReadInt32(21340)
        Me.Label2.Text = EmbeddedStrings.ReadString(28016)
        '
        'PauseButton
        '
        Me.PauseButton.Enabled = EmbeddedData.ReadInt32(21344) <> 0
        ' Every font on this form uses the same family string. CByte throws OverflowException if
        ' the stored character set lies outside 0 to 255. CType to FontStyle accepts combined flag
        ' values.
        Me.PauseButton.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21348), CType(EmbeddedData.ReadInt32(21352), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21356), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21360)))
        ' Enabled was read first. A zero there leaves Pause disabled, and nothing in this method
        ' turns it on, so it stays unusable until some code sets Enabled to True.
        Me.PauseButton.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21364), EmbeddedData.ReadInt32(21368))
        Me.PauseButton.Name = EmbeddedStrings.ReadString(7443)
        Me.PauseButton.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21372), EmbeddedData.ReadInt32(21376))
        Me.PauseButton.TabIndex = EmbeddedData.ReadInt32(21380)
        Me.PauseButton.Text = EmbeddedStrings.ReadString(7460)
        Me.PauseButton.UseVisualStyleBackColor = EmbeddedData.ReadInt32(21384) <> 0
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.Color.LimeGreen
        ' Each of the seven fonts in this method reads its own size, style, unit and character
        ' set, so the buttons and counters can differ while sharing a family. The Font constructor
        ' throws ArgumentException for a size that is not positive and finite.
        Me.StartButton.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21388), CType(EmbeddedData.ReadInt32(21392), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21396), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21400)))
        Me.StartButton.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21404), EmbeddedData.ReadInt32(21408))
        Me.StartButton.Name = EmbeddedStrings.ReadString(6535)
        Me.StartButton.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21412), EmbeddedData.ReadInt32(21416))
        Me.StartButton.TabIndex = EmbeddedData.ReadInt32(21420)
        Me.StartButton.Text = EmbeddedStrings.ReadString(6552)
        ' When this flag is True, visual styles paint the button face and the LimeGreen set above
        ' is not shown. Only a stored zero lets the green appear.
        Me.StartButton.UseVisualStyleBackColor = EmbeddedData.ReadInt32(21424) <> 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = CType(EmbeddedData.ReadInt32(21428), System.Windows.Forms.BorderStyle)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TimeLabel)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TotalTagsLabel)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.PassedLabel)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.FailedLabel)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.PFailedLabel)
        ' Like Panel1, Panel2 is placed in form coordinates, and its ten labels are positioned
        ' from its own top-left corner.
        Me.Panel2.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21432), EmbeddedData.ReadInt32(21436))
        Me.Panel2.Name = EmbeddedStrings.ReadString(5668)
        Me.Panel2.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21440), EmbeddedData.ReadInt32(21444))
        ' Panel2 contains only labels, which cannot take focus, so tabbing passes over the whole
        ' panel whatever this value is.
        Me.Panel2.TabIndex = EmbeddedData.ReadInt32(21448)
        '
        'Label3
        '
        Me.Label3.AutoSize = EmbeddedData.ReadInt32(21452) <> 0
        Me.Label3.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21456), EmbeddedData.ReadInt32(21460))
        Me.Label3.Name = EmbeddedStrings.ReadString(5571)
        Me.Label3.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21464), EmbeddedData.ReadInt32(21468))
        Me.Label3.TabIndex = EmbeddedData.ReadInt32(21472)
        ' The five Panel2 captions are fields Label1, Label3, Label5, Label6 and Label7. Each is
        ' added immediately before the value label it describes.
        Me.Label3.Text = EmbeddedStrings.ReadString(7810)
        '
        'TimeLabel
        '
        Me.TimeLabel.BackColor = System.Drawing.Color.White
        Me.TimeLabel.BorderStyle = CType(EmbeddedData.ReadInt32(21476), System.Windows.Forms.BorderStyle)
        Me.TimeLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21480), CType(EmbeddedData.ReadInt32(21484), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21488), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21492)))
        Me.TimeLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21496), EmbeddedData.ReadInt32(21500))
        Me.TimeLabel.Name = EmbeddedStrings.ReadString(7821)
        Me.TimeLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21504), EmbeddedData.ReadInt32(21508))
        Me.TimeLabel.TabIndex = EmbeddedData.ReadInt32(21512)
        ' TimeLabel starts with its own string, 7836, rather than the string shared by the four
        ' counters, so the time and the counts can start out different.
        Me.TimeLabel.Text = EmbeddedStrings.ReadString(7836)
        ' Unlike the bare CType, Label's TextAlign setter checks the value. It throws
        ' InvalidEnumArgumentException if the value is not a defined ContentAlignment, so a bad
        ' stored integer stops initialization here.
        Me.TimeLabel.TextAlign = CType(EmbeddedData.ReadInt32(21516), System.Drawing.ContentAlignment)
        '
        'Label7
        '
        Me.Label7.AutoSize = EmbeddedData.ReadInt32(21520) <> 0
        Me.Label7.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21524), EmbeddedData.ReadInt32(21528))
        Me.Label7.Name = EmbeddedStrings.ReadString(7590)
        Me.Label7.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21532), EmbeddedData.ReadInt32(21536))
        Me.Label7.TabIndex = EmbeddedData.ReadInt32(21540)
        Me.Label7.Text = EmbeddedStrings.ReadString(7603)
        '
        'TotalTagsLabel
        '
        Me.TotalTagsLabel.BackColor = System.Drawing.Color.White
        Me.TotalTagsLabel.BorderStyle = CType(EmbeddedData.ReadInt32(21544), System.Windows.Forms.BorderStyle)
        Me.TotalTagsLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21548), CType(EmbeddedData.ReadInt32(21552), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21556), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21560)))
        Me.TotalTagsLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21564), EmbeddedData.ReadInt32(21568))
        Me.TotalTagsLabel.Name = EmbeddedStrings.ReadString(7716)
        Me.TotalTagsLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21572), EmbeddedData.ReadInt32(21576))
        Me.TotalTagsLabel.TabIndex = EmbeddedData.ReadInt32(21580)
        ' The four counters start with identical text, read from one shared string.
        Me.TotalTagsLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.TotalTagsLabel.TextAlign = CType(EmbeddedData.ReadInt32(21584), System.Drawing.ContentAlignment)
        '
        'Label6
        '
        Me.Label6.AutoSize = EmbeddedData.ReadInt32(21588) <> 0
        Me.Label6.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21592), EmbeddedData.ReadInt32(21596))
        Me.Label6.Name = EmbeddedStrings.ReadString(7471)
        Me.Label6.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21600), EmbeddedData.ReadInt32(21604))
        Me.Label6.TabIndex = EmbeddedData.ReadInt32(21608)
        Me.Label6.Text = EmbeddedStrings.ReadString(7639)
        '
        'PassedLabel
        '
        Me.PassedLabel.BackColor = System.Drawing.Color.White
        Me.PassedLabel.BorderStyle = CType(EmbeddedData.ReadInt32(21612), System.Windows.Forms.BorderStyle)
        Me.PassedLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21616), CType(EmbeddedData.ReadInt32(21620), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21624), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21628)))
        Me.PassedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21632), EmbeddedData.ReadInt32(21636))
        Me.PassedLabel.Name = EmbeddedStrings.ReadString(28049)
        Me.PassedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21640), EmbeddedData.ReadInt32(21644))
        Me.PassedLabel.TabIndex = EmbeddedData.ReadInt32(21648)
        Me.PassedLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.PassedLabel.TextAlign = CType(EmbeddedData.ReadInt32(21652), System.Drawing.ContentAlignment)
        '
        'Label5
        '
        Me.Label5.AutoSize = EmbeddedData.ReadInt32(21656) <> 0
        Me.Label5.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21660), EmbeddedData.ReadInt32(21664))
        Me.Label5.Name = EmbeddedStrings.ReadString(5681)
        Me.Label5.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21668), EmbeddedData.ReadInt32(21672))
        Me.Label5.TabIndex = EmbeddedData.ReadInt32(21676)
        Me.Label5.Text = EmbeddedStrings.ReadString(7671)
        '
        'FailedLabel
        '
        Me.FailedLabel.BackColor = System.Drawing.Color.White
        Me.FailedLabel.BorderStyle = CType(EmbeddedData.ReadInt32(21680), System.Windows.Forms.BorderStyle)
        Me.FailedLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21684), CType(EmbeddedData.ReadInt32(21688), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21692), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21696)))
        Me.FailedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21700), EmbeddedData.ReadInt32(21704))
        ' Each counter label's name comes from its own string, while its starting text is shared,
        ' so the counters stay distinguishable by Name even though they show the same text at
        ' first.
        Me.FailedLabel.Name = EmbeddedStrings.ReadString(28068)
        Me.FailedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21708), EmbeddedData.ReadInt32(21712))
        Me.FailedLabel.TabIndex = EmbeddedData.ReadInt32(21716)
        Me.FailedLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.FailedLabel.TextAlign = CType(EmbeddedData.ReadInt32(21720), System.Drawing.ContentAlignment)
        '
        'Label1
        '
        Me.Label1.AutoSize = EmbeddedData.ReadInt32(21724) <> 0
        Me.Label1.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21728), EmbeddedData.ReadInt32(21732))
        Me.Label1.Name = EmbeddedStrings.ReadString(5655)
        Me.Label1.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21736), EmbeddedData.ReadInt32(21740))
        Me.Label1.TabIndex = EmbeddedData.ReadInt32(21744)
        Me.Label1.Text = EmbeddedStrings.ReadString(7701)
        '
        'PFailedLabel
        '
        Me.PFailedLabel.BackColor = System.Drawing.Color.White
        Me.PFailedLabel.BorderStyle = CType(EmbeddedData.ReadInt32(21748), System.Windows.Forms.BorderStyle)
        Me.PFailedLabel.Font = New System.Drawing.Font(EmbeddedStrings.ReadString(1964), EmbeddedData.ReadSingle(21752), CType(EmbeddedData.ReadInt32(21756), System.Drawing.FontStyle), CType(EmbeddedData.ReadInt32(21760), System.Drawing.GraphicsUnit), CByte(EmbeddedData.ReadInt32(21764)))
        Me.PFailedLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21768), EmbeddedData.ReadInt32(21772))
        Me.PFailedLabel.Name = EmbeddedStrings.ReadString(7741)
        Me.PFailedLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21776), EmbeddedData.ReadInt32(21780))
        Me.PFailedLabel.TabIndex = EmbeddedData.ReadInt32(21784)
        Me.PFailedLabel.Text = EmbeddedStrings.ReadString(2510)
        Me.PFailedLabel.TextAlign = CType(EmbeddedData.ReadInt32(21788), System.Drawing.ContentAlignment)
        '
        'LogTableAdapter
        '
        Me.LogTableAdapter.ClearBeforeFill = EmbeddedData.ReadInt32(21792) <> 0
        '
        'TagIdLabel
        '
        Me.TagIdLabel.AutoSize = EmbeddedData.ReadInt32(21796) <> 0
        ' TagIdLabel is placed directly on the form, like RollQtyTextBox and Label2. It starts
        ' with fixed text from string 6996 rather than any bound value.
        Me.TagIdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TagIdLabel.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21800), EmbeddedData.ReadInt32(21804))
        Me.TagIdLabel.Name = EmbeddedStrings.ReadString(6979)
        Me.TagIdLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21808), EmbeddedData.ReadInt32(21812))
        Me.TagIdLabel.TabIndex = EmbeddedData.ReadInt32(21816)
        Me.TagIdLabel.Text = EmbeddedStrings.ReadString(6996)
        '
        'StatusStrip
        '
        Dim statusItems As System.Windows.Forms.ToolStripItemCollection = Me.StatusStrip.Items
        ' A VB array declaration takes the upper bound, so subtracting one yields exactly the
        ' stored count of slots. For example, a count of 3 gives slots 0 to 2.
        Dim newItems As System.Windows.Forms.ToolStripItem() = New System.Windows.Forms.ToolStripItem(EmbeddedData.ReadInt32(21820) - 1) {}
        ' Only one slot is filled. The index must be below the count or this throws
        ' IndexOutOfRangeException, and any other slot would reach AddRange as Nothing.
        newItems(EmbeddedData.ReadInt32(21824)) = Me.ProcessStatusLabel
        ' The strip's Items collection holds the same ProcessStatusLabel object, not a copy. The
        ' Name and Size assigned to it after this AddRange therefore still reach the item shown on
        ' the strip.
        statusItems.AddRange(newItems)
        ' A StatusStrip docks to the bottom by default, so once layout resumes, docking overrides
        ' this location and width and keeps the strip along the form's lower edge.
        Me.StatusStrip.Location = New System.Drawing.Point(EmbeddedData.ReadInt32(21828), EmbeddedData.ReadInt32(21832))
        Me.StatusStrip.Name = EmbeddedStrings.ReadString(6586)
        Me.StatusStrip.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21836), EmbeddedData.ReadInt32(21840))
        ' A status strip is not a tab stop by default, so this TabIndex has little effect on
        ' keyboard navigation.
        Me.StatusStrip.TabIndex = EmbeddedData.ReadInt32(21844)
        ' Name and Text read the same string, 6586, so a change to that one stored string changes
        ' both.
        Me.StatusStrip.Text = EmbeddedStrings.ReadString(6586)
        '
        'ProcessStatusLabel
        '
        Me.ProcessStatusLabel.Name = EmbeddedStrings.ReadString(28087)
        ' A ToolStripStatusLabel has AutoSize on by default, so the strip can replace this stored
        ' size with one measured from the label's text when it lays out.
        Me.ProcessStatusLabel.Size = New System.Drawing.Size(EmbeddedData.ReadInt32(21848), EmbeddedData.ReadInt32(21852))
        '
        'frmReadVerify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(EmbeddedData.ReadSingle(21856), EmbeddedData.ReadSingle(21860))
        ' The stored AutoScaleDimensions are compared with those measured on the running system,
        ' and sizes and positions are scaled by the ratio. For example, a stored 8 by 16 against a
        ' measured 12 by 24 scales everything by 1.5.
        Me.AutoScaleMode = CType(EmbeddedData.ReadInt32(21864), System.Windows.Forms.AutoScaleMode)
        Me.BackColor = System.Drawing.SystemColors.Window
        ' ClientSize sets the interior area only; the title bar and the borders chosen by
        ' FormBorderStyle further down are added outside it.
        Me.ClientSize = New System.Drawing.Size(EmbeddedData.ReadInt32(21868), EmbeddedData.ReadInt32(21872))
        ' The status strip is added first, so it is frontmost in the form's z-order. _resultList,
        ' added last, sits at the back.
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.TagIdLabel)
        Me.Controls.Add(Me.RollQtyTextBox)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PauseButton)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._resultList)
        Me.FormBorderStyle = CType(EmbeddedData.ReadInt32(21876), System.Windows.Forms.FormBorderStyle)
        Me.Name = EmbeddedStrings.ReadString(28114)
        ' StartPosition is honoured only when the form is first shown, so it decides where the
        ' window opens, not where it stays.
        Me.StartPosition = CType(EmbeddedData.ReadInt32(21880), System.Windows.Forms.FormStartPosition)
        Me.Text = EmbeddedStrings.ReadString(28141)
        ' LabelsData ends initialization before the binding source, so its tables exist when the
        ' binding source resolves its data member, filter and sort.
        CType(Me.LabelsData, System.ComponentModel.ISupportInitialize).EndInit()
        ' EndInit on the binding source is where its data member, filter and sort are resolved
        ' against LabelsData. An invalid filter or sort string throws from this call rather than
        ' from the assignments above.
        CType(Me.ProfilesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        ' The panels and the status strip resume before the form. The PerformLayout after each
        ' forces a layout pass whatever flag ResumeLayout receives.
        Me.Panel1.ResumeLayout(EmbeddedData.ReadInt32(21884) <> 0)
        ' PerformLayout lays out Panel1's children immediately, so any docking or anchoring inside
        ' the panel is settled before the form's own layout pass.
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(EmbeddedData.ReadInt32(21888) <> 0)
        Me.Panel2.PerformLayout()
        Me.StatusStrip.ResumeLayout(EmbeddedData.ReadInt32(21892) <> 0)
        ' Laying out the strip here arranges ProcessStatusLabel within it, using the item's size
        ' as set or as measured from its text.
        Me.StatusStrip.PerformLayout()
        ' Form layout resumes last, after every child has been configured and resumed.
        Me.ResumeLayout(EmbeddedData.ReadInt32(21896) <> 0)
        ' The final pass lays out the form's direct children, including docking the status strip,
        ' now that every panel and the strip have finished their own layout.
        Me.PerformLayout()

    End Sub
End Class
