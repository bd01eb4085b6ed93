<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTagRead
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTagRead))
        Me.PowerComboBox = New System.Windows.Forms.ComboBox()
        Me.ReadButton = New System.Windows.Forms.Button()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.OptionsPanel = New System.Windows.Forms.Panel()
        Me.UidRadioButton = New System.Windows.Forms.RadioButton()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.IsoRadioButton = New System.Windows.Forms.RadioButton()
        Me.C270RadioButton = New System.Windows.Forms.RadioButton()
        Me.TagListView = New System.Windows.Forms.ListView()
        Me.FirstColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SecondColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusMessageLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OptionsPanel.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'PowerComboBox
        '
        Me.PowerComboBox.FormattingEnabled = True
        Me.PowerComboBox.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.PowerComboBox.Location = New System.Drawing.Point(141, 8)
        Me.PowerComboBox.Name = "cboPower"
        Me.PowerComboBox.Size = New System.Drawing.Size(121, 21)
        Me.PowerComboBox.TabIndex = 0
        '
        'ReadButton
        '
        Me.ReadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReadButton.BackColor = System.Drawing.Color.PaleGreen
        Me.ReadButton.Font = New System.Drawing.Font(Global.LabelInitializer.My.Resources.Resources.strMainFont, CType(9, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadButton.Location = New System.Drawing.Point(405, 4)
        Me.ReadButton.Name = "btnRead"
        Me.ReadButton.Size = New System.Drawing.Size(79, 27)
        Me.ReadButton.TabIndex = 1
        Me.ReadButton.Text = "&Read"
        Me.ReadButton.UseVisualStyleBackColor = False
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Location = New System.Drawing.Point(294, 11)
        Me.HeaderLabel.Name = "Label1"
        Me.HeaderLabel.Size = New System.Drawing.Size(106, 15)
        Me.HeaderLabel.TabIndex = 2
        Me.HeaderLabel.Text = "Transponder Type"
        '
        'OptionsPanel
        '
        Me.OptionsPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.OptionsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OptionsPanel.Controls.Add(Me.UidRadioButton)
        Me.OptionsPanel.Controls.Add(Me.DetailLabel)
        Me.OptionsPanel.Controls.Add(Me.IsoRadioButton)
        Me.OptionsPanel.Controls.Add(Me.C270RadioButton)
        Me.OptionsPanel.Controls.Add(Me.HeaderLabel)
        Me.OptionsPanel.Controls.Add(Me.PowerComboBox)
        Me.OptionsPanel.Location = New System.Drawing.Point(3, 35)
        Me.OptionsPanel.Name = "Panel1"
        Me.OptionsPanel.Size = New System.Drawing.Size(479, 26)
        Me.OptionsPanel.TabIndex = 3
        Me.OptionsPanel.TabStop = True
        '
        'UidRadioButton
        '
        Me.UidRadioButton.AutoSize = True
        Me.UidRadioButton.Location = New System.Drawing.Point(0, 0)
        Me.UidRadioButton.Name = "rdoUID"
        Me.UidRadioButton.Size = New System.Drawing.Size(72, 19)
        Me.UidRadioButton.TabIndex = 13
        Me.UidRadioButton.Text = "RadioButton1"
        Me.UidRadioButton.UseVisualStyleBackColor = True
        '
        'DetailLabel
        '
        Me.DetailLabel.AutoSize = True
        Me.DetailLabel.Location = New System.Drawing.Point(4, 5)
        Me.DetailLabel.Name = "Label2"
        Me.DetailLabel.Size = New System.Drawing.Size(63, 15)
        Me.DetailLabel.TabIndex = 2
        Me.DetailLabel.Text = "Transmit As"
        '
        'IsoRadioButton
        '
        Me.IsoRadioButton.AutoSize = True
        Me.IsoRadioButton.Checked = True
        Me.IsoRadioButton.Location = New System.Drawing.Point(155, 5)
        Me.IsoRadioButton.Name = "rdoISO"
        Me.IsoRadioButton.Size = New System.Drawing.Size(149, 19)
        Me.IsoRadioButton.TabIndex = 1
        Me.IsoRadioButton.TabStop = True
        Me.IsoRadioButton.Text = "ISO (1/10th Microdot)"
        Me.IsoRadioButton.UseVisualStyleBackColor = True
        '
        'C270RadioButton
        '
        Me.C270RadioButton.AutoSize = True
        Me.C270RadioButton.Location = New System.Drawing.Point(83, 5)
        Me.C270RadioButton.Name = "rdoC270"
        Me.C270RadioButton.Size = New System.Drawing.Size(50, 19)
        Me.C270RadioButton.TabIndex = 0
        Me.C270RadioButton.Text = "C270"
        Me.C270RadioButton.UseVisualStyleBackColor = True
        '
        'TagListView
        '
        Me.TagListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TagListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FirstColumnHeader, Me.SecondColumnHeader})
        Me.TagListView.Location = New System.Drawing.Point(3, 86)
        Me.TagListView.Name = "lsvTagList"
        Me.TagListView.Size = New System.Drawing.Size(481, 229)
        Me.TagListView.TabIndex = 4
        Me.TagListView.UseCompatibleStateImageBehavior = False
        Me.TagListView.View = System.Windows.Forms.View.Details
        '
        'FirstColumnHeader
        '
        Me.FirstColumnHeader.Text = "Pointer"
        Me.FirstColumnHeader.Width = 71
        '
        'SecondColumnHeader
        '
        Me.SecondColumnHeader.Text = "Data"
        Me.SecondColumnHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SecondColumnHeader.Width = 179
        '
        'ClearButton
        '
        Me.ClearButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ClearButton.BackColor = System.Drawing.Color.Khaki
        Me.ClearButton.Font = New System.Drawing.Font(Global.LabelInitializer.My.Resources.Resources.strMainFont, CType(9, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Location = New System.Drawing.Point(3, 321)
        Me.ClearButton.Name = "btnClear"
        Me.ClearButton.Size = New System.Drawing.Size(94, 27)
        Me.ClearButton.TabIndex = 6
        Me.ClearButton.Text = "&Clear"
        Me.ClearButton.UseVisualStyleBackColor = False
        '
        'StopButton
        '
        Me.StopButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StopButton.BackColor = System.Drawing.Color.LightCoral
        Me.StopButton.Enabled = False
        Me.StopButton.Font = New System.Drawing.Font(Global.LabelInitializer.My.Resources.Resources.strMainFont, CType(9, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.Location = New System.Drawing.Point(405, 4)
        Me.StopButton.Name = "btnStop"
        Me.StopButton.Size = New System.Drawing.Size(79, 27)
        Me.StopButton.TabIndex = 7
        Me.StopButton.Text = "Sto&p"
        Me.StopButton.UseVisualStyleBackColor = False
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusMessageLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 357)
        Me.StatusBar.Name = "StatusStrip1"
        Me.StatusBar.Size = New System.Drawing.Size(487, 22)
        Me.StatusBar.TabIndex = 8
        Me.StatusBar.Text = "StatusStrip1"
        '
        'StatusMessageLabel
        '
        Me.StatusMessageLabel.Name = "StatusLabel"
        Me.StatusMessageLabel.Size = New System.Drawing.Size(0, 17)
        '
        'frmTagRead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(487, 379)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.TagListView)
        Me.Controls.Add(Me.ReadButton)
        Me.Controls.Add(Me.OptionsPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TagRead"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tag Read Diagnostic"
        Me.OptionsPanel.ResumeLayout(False)
        Me.OptionsPanel.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PowerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ReadButton As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents IsoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents C270RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TagListView As System.Windows.Forms.ListView
    Friend WithEvents FirstColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents SecondColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusMessageLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UidRadioButton As System.Windows.Forms.RadioButton
End Class
