<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogViewer))
        Me.LogTableDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pFailed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RunTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LogTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LabelsDBDataSet = New LabelInitializer.LabelsDBDataSet()
        Me.InitializationRadio = New System.Windows.Forms.RadioButton()
        Me.VerificationRadio = New System.Windows.Forms.RadioButton()
        Me.FilterGroupBox = New System.Windows.Forms.GroupBox()
        Me.ReadVerifyRadio = New System.Windows.Forms.RadioButton()
        Me.ResultGroupBox = New System.Windows.Forms.GroupBox()
        Me.ClearFilterButton = New System.Windows.Forms.Button()
        Me.RunNameTextBox = New System.Windows.Forms.TextBox()
        Me.ProfileTextBox = New System.Windows.Forms.TextBox()
        Me.FilterButton = New System.Windows.Forms.Button()
        Me.LogTableAdapter = New LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter()
        Me.DataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        CType(Me.LogTableDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelsDBDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterGroupBox.SuspendLayout()
        Me.ResultGroupBox.SuspendLayout()
        CType(Me.DataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(7, 20)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(88, 13)
        Label1.TabIndex = 0
        Label1.Text = "Run Name Filter:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(16, 104)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(79, 13)
        Label2.TabIndex = 3
        Label2.Text = "Profile Name Filter:"
        '
        'LogTableDataGridView
        '
        Me.LogTableDataGridView.AllowUserToAddRows = False
        Me.LogTableDataGridView.AutoGenerateColumns = False
        Me.LogTableDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.pFailed, Me.RunTime, Me.DataGridViewTextBoxColumn7})
        Me.LogTableDataGridView.DataSource = Me.LogTableBindingSource
        Me.LogTableDataGridView.Dock = System.Windows.Forms.DockStyle.Top
        Me.LogTableDataGridView.Location = New System.Drawing.Point(-1, 0)
        Me.LogTableDataGridView.Name = "LogTableDataGridView"
        Me.LogTableDataGridView.Size = New System.Drawing.Size(931, 178)
        Me.LogTableDataGridView.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "recID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "RunName"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Run Name"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "RunType"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ProfileName"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Profile"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Passed"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Passed"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Failed"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Failed"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 80
        '
        'pFailed
        '
        Me.pFailed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.pFailed.DataPropertyName = "PFailed"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.pFailed.DefaultCellStyle = DataGridViewCellStyle5
        Me.pFailed.HeaderText = "% Failed"
        Me.pFailed.Name = "pFailed"
        Me.pFailed.ReadOnly = True
        Me.pFailed.Width = 80
        '
        'RunTime
        '
        Me.RunTime.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.RunTime.DataPropertyName = "RunTime"
        DataGridViewCellStyle6.NullValue = "-"
        Me.RunTime.DefaultCellStyle = DataGridViewCellStyle6
        Me.RunTime.HeaderText = "Run Time (min)"
        Me.RunTime.MinimumWidth = 80
        Me.RunTime.Name = "RunTime"
        Me.RunTime.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "LogStamp"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Log Stamp"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 60
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 120
        '
        'LogTableBindingSource
        '
        Me.LogTableBindingSource.DataMember = "LogTable"
        Me.LogTableBindingSource.DataSource = Me.LabelsDBDataSet
        '
        'LabelsDBDataSet
        '
        Me.LabelsDBDataSet.DataSetName = "LabelsDBDataSet"
        Me.LabelsDBDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'InitializationRadio
        '
        Me.InitializationRadio.AutoSize = True
        Me.InitializationRadio.Checked = True
        Me.InitializationRadio.Location = New System.Drawing.Point(254, 16)
        Me.InitializationRadio.Name = "rdoInitialization"
        Me.InitializationRadio.Size = New System.Drawing.Size(77, 17)
        Me.InitializationRadio.TabIndex = 1
        Me.InitializationRadio.TabStop = True
        Me.InitializationRadio.Text = "Initialization"
        Me.InitializationRadio.UseVisualStyleBackColor = True
        '
        'VerificationRadio
        '
        Me.VerificationRadio.AutoSize = True
        Me.VerificationRadio.Location = New System.Drawing.Point(336, 16)
        Me.VerificationRadio.Name = "rdoVerification"
        Me.VerificationRadio.Size = New System.Drawing.Size(75, 17)
        Me.VerificationRadio.TabIndex = 2
        Me.VerificationRadio.Text = "Verification"
        Me.VerificationRadio.UseVisualStyleBackColor = True
        '
        'FilterGroupBox
        '
        Me.FilterGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.FilterGroupBox.Controls.Add(Me.ReadVerifyRadio)
        Me.FilterGroupBox.Controls.Add(Me.InitializationRadio)
        Me.FilterGroupBox.Controls.Add(Me.VerificationRadio)
        Me.FilterGroupBox.Location = New System.Drawing.Point(0, 184)
        Me.FilterGroupBox.Name = "GroupBox1"
        Me.FilterGroupBox.Size = New System.Drawing.Size(928, 204)
        Me.FilterGroupBox.TabIndex = 1
        Me.FilterGroupBox.TabStop = False
        Me.FilterGroupBox.Text = "Run Type"
        '
        'ReadVerifyRadio
        '
        Me.ReadVerifyRadio.AutoSize = True
        Me.ReadVerifyRadio.Location = New System.Drawing.Point(417, 16)
        Me.ReadVerifyRadio.Name = "rdoReadVerify"
        Me.ReadVerifyRadio.Size = New System.Drawing.Size(92, 17)
        Me.ReadVerifyRadio.TabIndex = 3
        Me.ReadVerifyRadio.Text = "Read Verifier"
        Me.ReadVerifyRadio.UseVisualStyleBackColor = True
        '
        'ResultGroupBox
        '
        Me.ResultGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.ResultGroupBox.Controls.Add(Me.ClearFilterButton)
        Me.ResultGroupBox.Controls.Add(Me.RunNameTextBox)
        Me.ResultGroupBox.Controls.Add(Me.ProfileTextBox)
        Me.ResultGroupBox.Controls.Add(Label2)
        Me.ResultGroupBox.Controls.Add(Me.FilterButton)
        Me.ResultGroupBox.Controls.Add(Label1)
        Me.ResultGroupBox.Location = New System.Drawing.Point(0, 391)
        Me.ResultGroupBox.Name = "GroupBox2"
        Me.ResultGroupBox.Size = New System.Drawing.Size(931, 132)
        Me.ResultGroupBox.TabIndex = 2
        Me.ResultGroupBox.TabStop = False
        Me.ResultGroupBox.Text = "Log Filter"
        '
        'ClearFilterButton
        '
        Me.ClearFilterButton.Location = New System.Drawing.Point(424, 48)
        Me.ClearFilterButton.Name = "btnClearFilter"
        Me.ClearFilterButton.Size = New System.Drawing.Size(132, 23)
        Me.ClearFilterButton.TabIndex = 4
        Me.ClearFilterButton.Text = "Clear Filter"
        Me.ClearFilterButton.UseVisualStyleBackColor = True
        '
        'RunNameTextBox
        '
        Me.RunNameTextBox.Location = New System.Drawing.Point(101, 17)
        Me.RunNameTextBox.MaxLength = 50
        Me.RunNameTextBox.Name = "txtRunName"
        Me.RunNameTextBox.Size = New System.Drawing.Size(130, 20)
        Me.RunNameTextBox.TabIndex = 1
        '
        'ProfileTextBox
        '
        Me.ProfileTextBox.Location = New System.Drawing.Point(101, 101)
        Me.ProfileTextBox.MaxLength = 50
        Me.ProfileTextBox.Name = "txtProfile"
        Me.ProfileTextBox.Size = New System.Drawing.Size(130, 20)
        Me.ProfileTextBox.TabIndex = 5
        '
        'FilterButton
        '
        Me.FilterButton.Location = New System.Drawing.Point(424, 91)
        Me.FilterButton.Name = "btnFilter"
        Me.FilterButton.Size = New System.Drawing.Size(132, 23)
        Me.FilterButton.TabIndex = 6
        Me.FilterButton.Text = "Filter Logs"
        Me.FilterButton.UseVisualStyleBackColor = True
        '
        'LogTableAdapter
        '
        Me.LogTableAdapter.ClearBeforeFill = True
        '
        'DataBindingSource
        '
        Me.DataBindingSource.DataMember = "LogTable"
        Me.DataBindingSource.DataSource = Me.LabelsDBDataSet
        '
        'frmLogViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(930, 521)
        Me.Controls.Add(Me.LogTableDataGridView)
        Me.Controls.Add(Me.FilterGroupBox)
        Me.Controls.Add(Me.ResultGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Log Viewer"
        CType(Me.LogTableDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelsDBDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        ' After EndInit: Mono's BindingSource refuses a sort before its list is bound.
        Me.LogTableBindingSource.Sort = "recID DESC"
        Me.FilterGroupBox.ResumeLayout(False)
        Me.FilterGroupBox.PerformLayout()
        Me.ResultGroupBox.ResumeLayout(False)
        Me.ResultGroupBox.PerformLayout()
        CType(Me.DataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents LogTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LogTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents LogTableDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents InitializationRadio As System.Windows.Forms.RadioButton
    Friend WithEvents VerificationRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FilterGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DataBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ResultGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FilterButton As System.Windows.Forms.Button
    Friend WithEvents RunNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProfileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReadVerifyRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ClearFilterButton As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pFailed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RunTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
