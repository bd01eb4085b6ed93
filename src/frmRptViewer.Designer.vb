<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRptViewer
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRptViewer))
        Me.TagsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TagDetails = New LabelInitializer.TagDetailDS()
        Me.TagDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProfilesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LabelsDBDataSet = New LabelInitializer.LabelsDBDataSet()
        Me.ProfilesTable = New LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter()
        Me.ReportDisplay = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ProfileNameComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectButton = New System.Windows.Forms.Button()
        Me.OrderNumComboBox = New System.Windows.Forms.ComboBox()
        Me.OrdersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RollNumComboBox = New System.Windows.Forms.ComboBox()
        Me.RollsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProfileGroup = New System.Windows.Forms.GroupBox()
        Me.ProfileLabel = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.FilterGroup = New System.Windows.Forms.GroupBox()
        Me.ClearFilterButton = New System.Windows.Forms.Button()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FilterButton = New System.Windows.Forms.Button()
        Me.ReportTypeGroup = New System.Windows.Forms.GroupBox()
        Me.OrderReportRadio = New System.Windows.Forms.RadioButton()
        Me.OrderDetailReportRadio = New System.Windows.Forms.RadioButton()
        CType(Me.TagsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TagDetailBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfilesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelsDBDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrdersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RollsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProfileGroup.SuspendLayout()
        Me.FilterGroup.SuspendLayout()
        Me.ReportTypeGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TagsBindingSource
        '
        Me.TagsBindingSource.DataMember = "Tags"
        Me.TagsBindingSource.DataSource = Me.TagDetails
        '
        'TagDetails
        '
        Me.TagDetails.DataSetName = "TagDetailDS"
        Me.TagDetails.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TagDetailBindingSource
        '
        Me.TagDetailBindingSource.DataMember = "Tags"
        Me.TagDetailBindingSource.DataSource = Me.TagDetails
        '
        'ProfilesBindingSource
        '
        Me.ProfilesBindingSource.DataMember = "Profiles"
        Me.ProfilesBindingSource.DataSource = Me.LabelsDBDataSet
        '
        'LabelsDBDataSet
        '
        Me.LabelsDBDataSet.DataSetName = "LabelsDBDataSet"
        Me.LabelsDBDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProfilesTable
        '
        Me.ProfilesTable.ClearBeforeFill = True
        '
        'ReportDisplay
        '
        Me.ReportDisplay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource1.Name = "Tags"
        ReportDataSource1.Value = Me.TagsBindingSource
        Me.ReportDisplay.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportDisplay.LocalReport.ReportEmbeddedResource = "LabelInitializer.TagReport.rdlc"
        Me.ReportDisplay.Location = New System.Drawing.Point(0, 147)
        Me.ReportDisplay.Name = "ReportViewer1"
        Me.ReportDisplay.Size = New System.Drawing.Size(973, 450)
        Me.ReportDisplay.TabIndex = 0
        '
        'ProfileNameComboBox
        '
        Me.ProfileNameComboBox.DataSource = Me.ProfilesBindingSource
        Me.ProfileNameComboBox.DisplayMember = "ProfileName"
        Me.ProfileNameComboBox.FormattingEnabled = True
        Me.ProfileNameComboBox.Location = New System.Drawing.Point(20, 32)
        Me.ProfileNameComboBox.Name = "ProfileNameComboBox"
        Me.ProfileNameComboBox.Size = New System.Drawing.Size(154, 21)
        Me.ProfileNameComboBox.TabIndex = 1
        '
        'SelectButton
        '
        Me.SelectButton.Enabled = False
        Me.SelectButton.Location = New System.Drawing.Point(20, 100)
        Me.SelectButton.Name = "btnSelect"
        Me.SelectButton.Size = New System.Drawing.Size(84, 29)
        Me.SelectButton.TabIndex = 2
        Me.SelectButton.Text = "Select"
        Me.SelectButton.UseVisualStyleBackColor = True
        '
        'OrderNumComboBox
        '
        Me.OrderNumComboBox.DataSource = Me.OrdersBindingSource
        Me.OrderNumComboBox.DisplayMember = "OrderNum"
        Me.OrderNumComboBox.Enabled = False
        Me.OrderNumComboBox.FormattingEnabled = True
        Me.OrderNumComboBox.Location = New System.Drawing.Point(20, 75)
        Me.OrderNumComboBox.Name = "OrderNumComboBox"
        Me.OrderNumComboBox.Size = New System.Drawing.Size(154, 21)
        Me.OrderNumComboBox.TabIndex = 3
        '
        'OrdersBindingSource
        '
        Me.OrdersBindingSource.DataMember = "Orders"
        Me.OrdersBindingSource.DataSource = Me.TagDetails
        '
        'RollNumComboBox
        '
        Me.RollNumComboBox.DataSource = Me.RollsBindingSource
        Me.RollNumComboBox.DisplayMember = "RollNum"
        Me.RollNumComboBox.FormattingEnabled = True
        Me.RollNumComboBox.Location = New System.Drawing.Point(19, 35)
        Me.RollNumComboBox.Name = "RollNumComboBox"
        Me.RollNumComboBox.Size = New System.Drawing.Size(121, 21)
        Me.RollNumComboBox.TabIndex = 4
        '
        'RollsBindingSource
        '
        Me.RollsBindingSource.DataMember = "Rolls"
        Me.RollsBindingSource.DataSource = Me.TagDetails
        '
        'ProfileGroup
        '
        Me.ProfileGroup.BackColor = System.Drawing.Color.Transparent
        Me.ProfileGroup.Controls.Add(Me.ProfileLabel)
        Me.ProfileGroup.Controls.Add(Me.DetailLabel)
        Me.ProfileGroup.Controls.Add(Me.ProfileNameComboBox)
        Me.ProfileGroup.Controls.Add(Me.SelectButton)
        Me.ProfileGroup.Controls.Add(Me.OrderNumComboBox)
        Me.ProfileGroup.Location = New System.Drawing.Point(12, 12)
        Me.ProfileGroup.Name = "grpProfile"
        Me.ProfileGroup.Size = New System.Drawing.Size(195, 133)
        Me.ProfileGroup.TabIndex = 5
        Me.ProfileGroup.TabStop = False
        Me.ProfileGroup.Text = "Profile"
        '
        'ProfileLabel
        '
        Me.ProfileLabel.AutoSize = True
        Me.ProfileLabel.Location = New System.Drawing.Point(17, 16)
        Me.ProfileLabel.Name = "Label2"
        Me.ProfileLabel.Size = New System.Drawing.Size(39, 13)
        Me.ProfileLabel.TabIndex = 8
        Me.ProfileLabel.Text = "Profile:"
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Location = New System.Drawing.Point(17, 59)
        Me.DetailLabel.Name = "Label1"
        Me.DetailLabel.Size = New System.Drawing.Size(87, 13)
        Me.DetailLabel.TabIndex = 5
        Me.DetailLabel.Text = "Production order:"
        '
        'FilterGroup
        '
        Me.FilterGroup.BackColor = System.Drawing.Color.Transparent
        Me.FilterGroup.Controls.Add(Me.ClearFilterButton)
        Me.FilterGroup.Controls.Add(Me.ThirdLabel)
        Me.FilterGroup.Controls.Add(Me.FilterButton)
        Me.FilterGroup.Controls.Add(Me.RollNumComboBox)
        Me.FilterGroup.Enabled = False
        Me.FilterGroup.Location = New System.Drawing.Point(213, 12)
        Me.FilterGroup.Name = "grpFilter"
        Me.FilterGroup.Size = New System.Drawing.Size(161, 104)
        Me.FilterGroup.TabIndex = 6
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = "Filter"
        '
        'ClearFilterButton
        '
        Me.ClearFilterButton.Location = New System.Drawing.Point(17, 66)
        Me.ClearFilterButton.Name = "btnClearFilter"
        Me.ClearFilterButton.Size = New System.Drawing.Size(85, 26)
        Me.ClearFilterButton.TabIndex = 7
        Me.ClearFilterButton.Text = "Clear filter"
        Me.ClearFilterButton.UseVisualStyleBackColor = True
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Location = New System.Drawing.Point(17, 19)
        Me.ThirdLabel.Name = "Label3"
        Me.ThirdLabel.Size = New System.Drawing.Size(44, 13)
        Me.ThirdLabel.TabIndex = 6
        Me.ThirdLabel.Text = "Roll no:"
        '
        'FilterButton
        '
        Me.FilterButton.Location = New System.Drawing.Point(110, 66)
        Me.FilterButton.Name = "btnFilter"
        Me.FilterButton.Size = New System.Drawing.Size(30, 26)
        Me.FilterButton.TabIndex = 9
        Me.FilterButton.Text = "Go"
        Me.FilterButton.UseVisualStyleBackColor = True
        '
        'ReportTypeGroup
        '
        Me.ReportTypeGroup.BackColor = System.Drawing.Color.Transparent
        Me.ReportTypeGroup.Controls.Add(Me.OrderReportRadio)
        Me.ReportTypeGroup.Controls.Add(Me.OrderDetailReportRadio)
        Me.ReportTypeGroup.Location = New System.Drawing.Point(390, 12)
        Me.ReportTypeGroup.Name = "grpReportType"
        Me.ReportTypeGroup.Size = New System.Drawing.Size(125, 60)
        Me.ReportTypeGroup.TabIndex = 7
        Me.ReportTypeGroup.TabStop = False
        Me.ReportTypeGroup.Text = "Report type"
        '
        'OrderReportRadio
        '
        Me.OrderReportRadio.AutoSize = True
        Me.OrderReportRadio.Checked = True
        Me.OrderReportRadio.Location = New System.Drawing.Point(7, 20)
        Me.OrderReportRadio.Name = "rdoOrderReport"
        Me.OrderReportRadio.Size = New System.Drawing.Size(80, 17)
        Me.OrderReportRadio.TabIndex = 0
        Me.OrderReportRadio.TabStop = True
        Me.OrderReportRadio.Text = "Order report"
        Me.OrderReportRadio.UseVisualStyleBackColor = True
        '
        'OrderDetailReportRadio
        '
        Me.OrderDetailReportRadio.AutoSize = True
        Me.OrderDetailReportRadio.Location = New System.Drawing.Point(7, 37)
        Me.OrderDetailReportRadio.Name = "rdoOrderDetailReport"
        Me.OrderDetailReportRadio.Size = New System.Drawing.Size(112, 17)
        Me.OrderDetailReportRadio.TabIndex = 1
        Me.OrderDetailReportRadio.Text = "Order detail report"
        Me.OrderDetailReportRadio.UseVisualStyleBackColor = True
        '
        'frmRptViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(973, 597)
        Me.Controls.Add(Me.ReportTypeGroup)
        Me.Controls.Add(Me.FilterGroup)
        Me.Controls.Add(Me.ProfileGroup)
        Me.Controls.Add(Me.ReportDisplay)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRptViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter Criteria"
        CType(Me.TagsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDetailBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfilesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelsDBDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        ' After EndInit: Mono's BindingSource refuses a sort before its list is bound.
        Me.ProfilesBindingSource.Sort = "ProfileName"
        CType(Me.OrdersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RollsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProfileGroup.ResumeLayout(False)
        Me.ProfileGroup.PerformLayout()
        Me.FilterGroup.ResumeLayout(False)
        Me.FilterGroup.PerformLayout()
        Me.ReportTypeGroup.ResumeLayout(False)
        Me.ReportTypeGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProfilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents TagDetailBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TagDetails As LabelInitializer.TagDetailDS
    Friend WithEvents ProfilesTable As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents ReportDisplay As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ProfileNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents OrderNumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RollNumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OrdersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RollsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfileGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ReportTypeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OrderReportRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OrderDetailReportRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TagsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfileLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents ClearFilterButton As System.Windows.Forms.Button
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FilterButton As System.Windows.Forms.Button
End Class
