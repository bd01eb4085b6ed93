<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPLC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
        Me.RescanPortsButton = New System.Windows.Forms.Button()
        Me.PortComboBox = New System.Windows.Forms.ComboBox()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.AutoConfigButton = New System.Windows.Forms.Button()
        Me.StatusListBox = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'RescanPortsButton
        '
        Me.RescanPortsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RescanPortsButton.Location = New System.Drawing.Point(222, 6)
        Me.RescanPortsButton.Name = "btnRescanPorts"
        Me.RescanPortsButton.Size = New System.Drawing.Size(69, 25)
        Me.RescanPortsButton.TabIndex = 14
        Me.RescanPortsButton.Text = "Re-&Scan"
        Me.RescanPortsButton.UseVisualStyleBackColor = True
        '
        'PortComboBox
        '
        Me.PortComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PortComboBox.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortComboBox.FormattingEnabled = True
        Me.PortComboBox.Location = New System.Drawing.Point(4, 8)
        Me.PortComboBox.Name = "cboPort"
        Me.PortComboBox.Size = New System.Drawing.Size(212, 21)
        Me.PortComboBox.TabIndex = 13
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(160, 235)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(56, 26)
        Me.CancelButton.TabIndex = 12
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ApplyButton.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyButton.Location = New System.Drawing.Point(76, 203)
        Me.ApplyButton.Name = "btnApply"
        Me.ApplyButton.Size = New System.Drawing.Size(56, 26)
        Me.ApplyButton.TabIndex = 11
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OkButton.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkButton.Location = New System.Drawing.Point(12, 203)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(56, 26)
        Me.OkButton.TabIndex = 10
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'AutoConfigButton
        '
        Me.AutoConfigButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.AutoConfigButton.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoConfigButton.Location = New System.Drawing.Point(93, 235)
        Me.AutoConfigButton.Name = "btnAutoConfig"
        Me.AutoConfigButton.Size = New System.Drawing.Size(64, 26)
        Me.AutoConfigButton.TabIndex = 15
        Me.AutoConfigButton.Text = "Auto-Config"
        Me.AutoConfigButton.UseVisualStyleBackColor = True
        '
        'StatusListBox
        '
        Me.StatusListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusListBox.FormattingEnabled = True
        Me.StatusListBox.Location = New System.Drawing.Point(4, 36)
        Me.StatusListBox.Name = "lstStatus"
        Me.StatusListBox.Size = New System.Drawing.Size(287, 160)
        Me.StatusListBox.TabIndex = 16
        '
        'frmPLC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 266)
        Me.Controls.Add(Me.RescanPortsButton)
        Me.Controls.Add(Me.PortComboBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AutoConfigButton)
        Me.Controls.Add(Me.StatusListBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmPLC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PLC Setup"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RescanPortsButton As System.Windows.Forms.Button
    Friend WithEvents PortComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents AutoConfigButton As System.Windows.Forms.Button
    Friend WithEvents StatusListBox As System.Windows.Forms.ListBox
End Class
