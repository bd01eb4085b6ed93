Imports Singletons

Partial Class frmInitialize

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.LabelsData = New LabelInitializer.LabelsDBDataSet()
        Me.ProfilesBindingSource = New System.Windows.Forms.BindingSource(Me._components) With {.DataSource = Me.LabelsData, .DataMember = "Profiles"}
        Me.ProfilesAdapter = New LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter() With {.ClearBeforeFill = True}
        Me.LogAdapter = New LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter()
        Me.CategoryBox = New System.Windows.Forms.ComboBox() With {.Bounds = New System.Drawing.Rectangle(12, 12, 200, 21), .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList, .DataSource = Me.ProfilesBindingSource, .DisplayMember = "ProfileName"}
        Me.PreviewPanel = New System.Windows.Forms.Panel() With {.Bounds = New System.Drawing.Rectangle(12, 40, 200, 104)}
        Me.SearchBox = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(0, 0, 200, 20)}
        Me.NameBox = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(0, 26, 200, 20)}
        Me.CodeBox = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(0, 52, 200, 20)}
        Me.DescriptionBox = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(0, 78, 200, 20)}
        Me.PreviewPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.SearchBox, Me.NameBox, Me.CodeBox, Me.DescriptionBox})
        Me.ModelLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(220, 12, 110, 20)}
        Me.SerialLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(340, 12, 110, 20)}
        Me.HeightLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(460, 12, 110, 20)}
        Me.ModelLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProfilesBindingSource, "LabelLength", True))
        Me.SerialLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProfilesBindingSource, "LabelSpeed", True))
        Me.HeightLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProfilesBindingSource, "LabelStop", True))
        Me.InputTextBox = New System.Windows.Forms.TextBox() With {.Bounds = New System.Drawing.Rectangle(220, 40, 350, 20)}
        Me.InputTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ProfilesBindingSource, "BlockData", True))
        Me.PriceLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(220, 68, 350, 20)}
        Me.CountLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(220, 96, 70, 20)}
        Me.ProgressLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(290, 96, 70, 20)}
        Me.MessageLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(360, 96, 70, 20)}
        Me.AverageLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(430, 96, 70, 20)}
        Me.ElapsedLabel = New System.Windows.Forms.Label() With {.Bounds = New System.Drawing.Rectangle(220, 124, 350, 20)}
        Me.CancelButton = New System.Windows.Forms.Button() With {.Bounds = New System.Drawing.Rectangle(12, 152, 95, 28), .Text = EmbeddedStrings.ReadString(6552)}
        Me.ActionButton = New System.Windows.Forms.Button() With {.Bounds = New System.Drawing.Rectangle(117, 152, 95, 28), .Text = EmbeddedStrings.ReadString(7460)}
        Me.LabelList = New System.Windows.Forms.ListBox() With {.Bounds = New System.Drawing.Rectangle(12, 188, 558, 186)}
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusBar.Items.Add(Me.StatusLabel)
        Me.ClientSize = New System.Drawing.Size(582, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CategoryBox, Me.PreviewPanel, Me.ModelLabel, Me.SerialLabel, Me.HeightLabel, Me.InputTextBox, Me.PriceLabel, Me.CountLabel, Me.ProgressLabel, Me.MessageLabel, Me.AverageLabel, Me.ElapsedLabel, Me.CancelButton, Me.ActionButton, Me.LabelList, Me.StatusBar})
        Me.Name = "frmInitialize"
    End Sub

End Class
