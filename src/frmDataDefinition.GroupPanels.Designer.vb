Partial Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    Friend WithEvents MaskedInput1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel1 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel2 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel3 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel4 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel5 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel6 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel7 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel8 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel9 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel10 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel11 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedInput12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupPanel12 As System.Windows.Forms.GroupBox
End Class
