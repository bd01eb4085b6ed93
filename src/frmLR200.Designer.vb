<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLR200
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
        Me.RescanPortsButton = New System.Windows.Forms.Button
        Me.PortComboBox = New System.Windows.Forms.ComboBox
        Me.CancelButton = New System.Windows.Forms.Button
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.AutoConfigButton = New System.Windows.Forms.Button
        Me.StatusListBox = New System.Windows.Forms.ListBox
        Me.MaxBlocksGroupBox = New System.Windows.Forms.GroupBox
        Me.MaxBlocks32RadioButton = New System.Windows.Forms.RadioButton
        Me.MaxBlocks16RadioButton = New System.Windows.Forms.RadioButton
        Me.MaxBlocks8RadioButton = New System.Windows.Forms.RadioButton
        Me.MaxBlocks4RadioButton = New System.Windows.Forms.RadioButton
        Me.MaxBlocksGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'RescanPortsButton
        '
        Me.RescanPortsButton.Location = New System.Drawing.Point(214, 16)
        Me.RescanPortsButton.Name = "btnRescanPorts"
        Me.RescanPortsButton.Size = New System.Drawing.Size(75, 23)
        Me.RescanPortsButton.TabIndex = 7
        Me.RescanPortsButton.Text = "Rescan Ports"
        Me.RescanPortsButton.UseVisualStyleBackColor = True
        '
        'PortComboBox
        '
        Me.PortComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortComboBox.FormattingEnabled = True
        Me.PortComboBox.Location = New System.Drawing.Point(56, 16)
        Me.PortComboBox.Name = "cboPort"
        Me.PortComboBox.Size = New System.Drawing.Size(152, 21)
        Me.PortComboBox.TabIndex = 6
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(568, 8)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 10
        Me.CancelButton.Text = "&Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.Location = New System.Drawing.Point(488, 8)
        Me.ApplyButton.Name = "btnApply"
        Me.ApplyButton.Size = New System.Drawing.Size(75, 23)
        Me.ApplyButton.TabIndex = 9
        Me.ApplyButton.Text = "&Apply"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(408, 8)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 8
        Me.OkButton.Text = "&OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'AutoConfigButton
        '
        Me.AutoConfigButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoConfigButton.Location = New System.Drawing.Point(1064, 8)
        Me.AutoConfigButton.Name = "btnAutoConfig"
        Me.AutoConfigButton.Size = New System.Drawing.Size(75, 23)
        Me.AutoConfigButton.TabIndex = 11
        Me.AutoConfigButton.Text = "Auto &Config"
        Me.AutoConfigButton.UseVisualStyleBackColor = True
        '
        'StatusListBox
        '
        Me.StatusListBox.FormattingEnabled = True
        Me.StatusListBox.Location = New System.Drawing.Point(33, 144)
        Me.StatusListBox.Name = "lstStatus"
        Me.StatusListBox.Size = New System.Drawing.Size(1274, 238)
        Me.StatusListBox.TabIndex = 12
        '
        'MaxBlocksGroupBox
        '
        Me.MaxBlocksGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.MaxBlocksGroupBox.Controls.Add(Me.MaxBlocks32RadioButton)
        Me.MaxBlocksGroupBox.Controls.Add(Me.MaxBlocks16RadioButton)
        Me.MaxBlocksGroupBox.Controls.Add(Me.MaxBlocks8RadioButton)
        Me.MaxBlocksGroupBox.Controls.Add(Me.MaxBlocks4RadioButton)
        Me.MaxBlocksGroupBox.Location = New System.Drawing.Point(648, 8)
        Me.MaxBlocksGroupBox.Name = "grpMaxBlocks"
        Me.MaxBlocksGroupBox.Size = New System.Drawing.Size(400, 128)
        Me.MaxBlocksGroupBox.TabIndex = 13
        Me.MaxBlocksGroupBox.TabStop = False
        Me.MaxBlocksGroupBox.Text = "Max Blocks"
        '
        'MaxBlocks32RadioButton
        '
        Me.MaxBlocks32RadioButton.AutoSize = True
        Me.MaxBlocks32RadioButton.Location = New System.Drawing.Point(16, 104)
        Me.MaxBlocks32RadioButton.Name = "rdoMaxBlocks32"
        Me.MaxBlocks32RadioButton.Size = New System.Drawing.Size(360, 24)
        Me.MaxBlocks32RadioButton.TabIndex = 3
        Me.MaxBlocks32RadioButton.TabStop = True
        Me.MaxBlocks32RadioButton.Text = "32 blocks"
        Me.MaxBlocks32RadioButton.UseVisualStyleBackColor = True
        '
        'MaxBlocks16RadioButton
        '
        Me.MaxBlocks16RadioButton.AutoSize = True
        Me.MaxBlocks16RadioButton.Location = New System.Drawing.Point(16, 80)
        Me.MaxBlocks16RadioButton.Name = "rdoMaxBlocks16"
        Me.MaxBlocks16RadioButton.Size = New System.Drawing.Size(360, 24)
        Me.MaxBlocks16RadioButton.TabIndex = 2
        Me.MaxBlocks16RadioButton.TabStop = True
        Me.MaxBlocks16RadioButton.Text = "16 blocks"
        Me.MaxBlocks16RadioButton.UseVisualStyleBackColor = True
        '
        'MaxBlocks8RadioButton
        '
        Me.MaxBlocks8RadioButton.AutoSize = True
        Me.MaxBlocks8RadioButton.Location = New System.Drawing.Point(16, 56)
        Me.MaxBlocks8RadioButton.Name = "rdoMaxBlocks8"
        Me.MaxBlocks8RadioButton.Size = New System.Drawing.Size(360, 32)
        Me.MaxBlocks8RadioButton.TabIndex = 1
        Me.MaxBlocks8RadioButton.TabStop = True
        Me.MaxBlocks8RadioButton.Text = "8 blocks  - Older Text tags with Hospitals, and some Hospital bands"
        Me.MaxBlocks8RadioButton.UseVisualStyleBackColor = True
        '
        'MaxBlocks4RadioButton
        '
        Me.MaxBlocks4RadioButton.AutoSize = True
        Me.MaxBlocks4RadioButton.Location = New System.Drawing.Point(16, 32)
        Me.MaxBlocks4RadioButton.Name = "rdoMaxBlocks4"
        Me.MaxBlocks4RadioButton.Size = New System.Drawing.Size(360, 24)
        Me.MaxBlocks4RadioButton.TabIndex = 0
        Me.MaxBlocks4RadioButton.TabStop = True
        Me.MaxBlocks4RadioButton.Text = "4 blocks - Alvifen MD, Ambulatory Surgical Center"
        Me.MaxBlocks4RadioButton.UseVisualStyleBackColor = True
        '
        'frmLR200
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1328, 397)
        Me.Controls.Add(Me.MaxBlocksGroupBox)
        Me.Controls.Add(Me.RescanPortsButton)
        Me.Controls.Add(Me.PortComboBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AutoConfigButton)
        Me.Controls.Add(Me.StatusListBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLR200"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TagMate "
        Me.MaxBlocksGroupBox.ResumeLayout(False)
        Me.MaxBlocksGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RescanPortsButton As System.Windows.Forms.Button
    Friend WithEvents PortComboBox As System.Windows.Forms.ComboBox
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents AutoConfigButton As System.Windows.Forms.Button
    Friend WithEvents StatusListBox As System.Windows.Forms.ListBox
    Friend WithEvents MaxBlocksGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MaxBlocks32RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MaxBlocks16RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MaxBlocks8RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MaxBlocks4RadioButton As System.Windows.Forms.RadioButton
End Class
