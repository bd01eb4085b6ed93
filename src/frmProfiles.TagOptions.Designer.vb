Partial Class frmProfiles
    Inherits System.Windows.Forms.Form

    Friend WithEvents KillGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProofToolLabel As System.Windows.Forms.Label
    Friend WithEvents LoadProofDataButton As System.Windows.Forms.Button
    Friend WithEvents ProofCsvDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ClearGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Gen2LengthLabel As System.Windows.Forms.Label
    Friend WithEvents Gen2LengthCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Gen2AsciiRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Gen2HexRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DetailsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Gen2EpcLabel As System.Windows.Forms.Label
    Friend WithEvents FormatGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Gen2InSightLengthLabel As System.Windows.Forms.Label
    Friend WithEvents Gen2InSightEpcLengthCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Gen2InSightAsciiRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ActiveRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Gen2InSightToolNameText As System.Windows.Forms.TextBox
    Friend WithEvents Gen2InSightToolLabel As System.Windows.Forms.Label
    Friend WithEvents PowerUnitsLabel As System.Windows.Forms.Label
    Friend WithEvents ReadPowerLabel As System.Windows.Forms.Label
    Friend WithEvents IdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EpcModePanel As System.Windows.Forms.Panel
    Friend WithEvents Gen2VariableEpcRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Gen2ConstantEpcRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Iso15693InSightGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Iso15693InSightLabel As System.Windows.Forms.Label
    Friend WithEvents FalseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Iso15693InSightHexRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Iso15693InSightToolNameText As System.Windows.Forms.TextBox
    Friend WithEvents AspJjrTypeLabel As System.Windows.Forms.Label
    Friend WithEvents AspJjrTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AcelRxBlockDataLabel As System.Windows.Forms.Label
    Friend WithEvents AcelRxBlockDataText As System.Windows.Forms.TextBox
    Friend WithEvents AcelRxAfiLabel As System.Windows.Forms.Label
    Friend WithEvents AcelRxAfiText As System.Windows.Forms.TextBox
End Class
