Partial Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    Friend WithEvents MaskedField01 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup01 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField02 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup02 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField03 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup03 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField04 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup04 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField05 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup05 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField06 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup06 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField07 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup07 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField08 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup08 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField09 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup09 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup10 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup11 As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedField12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SectionGroup12 As System.Windows.Forms.GroupBox
End Class
