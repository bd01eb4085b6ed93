Partial Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FirstInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SecondMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SecondInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ThirdMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ThirdInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FourthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FourthInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FifthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FifthInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SixthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SixthInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SeventhMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SeventhInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EighthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EighthInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NinthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents NinthInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TenthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TenthInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EleventhMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EleventhInputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TwelfthMaskedInput As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TwelfthInputGroup As System.Windows.Forms.GroupBox
End Class
