<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUHFReader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUHFReader))
        Me.LstStatus = New System.Windows.Forms.ListBox()
        Me.BtnAutoConfig = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnApply = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.CboPort = New System.Windows.Forms.ComboBox()
        Me.BtnRescanPorts = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LstStatus
        '
        Me.LstStatus.FormattingEnabled = True
        Me.LstStatus.Location = New System.Drawing.Point(12, 12)
        Me.LstStatus.Name = "lstStatus"
        Me.LstStatus.Size = New System.Drawing.Size(260, 69)
        Me.LstStatus.TabIndex = 1
        '
        'BtnAutoConfig
        '
        Me.BtnAutoConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAutoConfig.Location = New System.Drawing.Point(11, 118)
        Me.BtnAutoConfig.Name = "btnAutoConfig"
        Me.BtnAutoConfig.Size = New System.Drawing.Size(65, 24)
        Me.BtnAutoConfig.TabIndex = 21
        Me.BtnAutoConfig.Text = "Auto"
        Me.BtnAutoConfig.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOK.Location = New System.Drawing.Point(12, 189)
        Me.BtnOK.Name = "btnOK"
        Me.BtnOK.Size = New System.Drawing.Size(65, 24)
        Me.BtnOK.TabIndex = 8
        Me.BtnOK.Text = "Apply"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnApply
        '
        Me.BtnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApply.Location = New System.Drawing.Point(90, 189)
        Me.BtnApply.Name = "btnApply"
        Me.BtnApply.Size = New System.Drawing.Size(65, 24)
        Me.BtnApply.TabIndex = 9
        Me.BtnApply.Text = "Test"
        Me.BtnApply.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(168, 189)
        Me.BtnCancel.Name = "btnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(71, 24)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'CboPort
        '
        Me.CboPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboPort.FormattingEnabled = True
        Me.CboPort.Location = New System.Drawing.Point(11, 86)
        Me.CboPort.Name = "cboPort"
        Me.CboPort.Size = New System.Drawing.Size(241, 21)
        Me.CboPort.TabIndex = 22
        '
        'BtnRescanPorts
        '
        Me.BtnRescanPorts.Location = New System.Drawing.Point(174, 117)
        Me.BtnRescanPorts.Name = "btnRescanPorts"
        Me.BtnRescanPorts.Size = New System.Drawing.Size(78, 24)
        Me.BtnRescanPorts.TabIndex = 23
        Me.BtnRescanPorts.Text = "Rescan"
        Me.BtnRescanPorts.UseVisualStyleBackColor = True
        '
        'frmUHFReader
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(285, 225)
        Me.Controls.Add(Me.BtnRescanPorts)
        Me.Controls.Add(Me.CboPort)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnApply)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnAutoConfig)
        Me.Controls.Add(Me.LstStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUHFReader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reader Port Selection"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstStatus As System.Windows.Forms.ListBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnApply As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnAutoConfig As System.Windows.Forms.Button
    Friend WithEvents CboPort As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRescanPorts As System.Windows.Forms.Button
End Class
