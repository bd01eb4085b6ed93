Partial Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents QuantityUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CategoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DefinitionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CodeTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NameTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents NotesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LimitsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ValueTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RangeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UnitTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MinimumTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MaximumTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FormatGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DefaultTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ScaleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents StepTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ValidationGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PrefixTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SourceGroup As System.Windows.Forms.GroupBox
End Class
