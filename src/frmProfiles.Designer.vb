<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfiles
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents grpConfiguration As System.Windows.Forms.GroupBox
    Friend WithEvents grpData As System.Windows.Forms.GroupBox
    Friend WithEvents LabelsDBDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents ProfilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfilesTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents ProfilesBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProfilesBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents btnSortID As System.Windows.Forms.Button
    Friend WithEvents btnSortDescription As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblReadPowerLabel As System.Windows.Forms.Label
    Friend WithEvents TagTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProfileDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelStopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelLengthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScanTimeOutTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScanRetriesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReadOnlyProfileCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProfileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BlockDataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnChangeData As System.Windows.Forms.Button
    Friend WithEvents ConstantBytesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataLengthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LockBlocksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents grpAvedroOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cboAvedroTreatmentType As System.Windows.Forms.ComboBox
    Friend WithEvents cboAvedroDisposableType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdoAvedroCountryCodeOther As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAvedroCountryCodeUniversal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAvedroCountryCodeInvalid As System.Windows.Forms.RadioButton
    Friend WithEvents txtAvedroCountryCodeOther As System.Windows.Forms.TextBox
    Friend WithEvents grpLORRATOR As System.Windows.Forms.GroupBox
    Friend WithEvents grpZalbeNex As System.Windows.Forms.GroupBox
    Friend WithEvents cboZalbeNexTagType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtZalbeNexLotNumber As System.Windows.Forms.TextBox
    Friend WithEvents grpiProof As System.Windows.Forms.GroupBox
    Friend WithEvents txtiProofInsightToolName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btniProofLoadData As System.Windows.Forms.Button
    Friend WithEvents ofdiProofCSVData As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grpUHFGen2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboUHFGen2Length As System.Windows.Forms.ComboBox
    Friend WithEvents radUHFGen2ASCII As System.Windows.Forms.RadioButton
    Friend WithEvents radUHFGen2HEX As System.Windows.Forms.RadioButton
    Friend WithEvents txtUHFGen2EPC As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grpUHFGen2InSight As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboUHFGen2InSightEPCLength As System.Windows.Forms.ComboBox
    Friend WithEvents radUHFGen2InSightASCII As System.Windows.Forms.RadioButton
    Friend WithEvents radUHFGen2InSightHEX As System.Windows.Forms.RadioButton
    Friend WithEvents txtUHFGen2InSightToolName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtReadPower As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radUHFGen2VariableEPC As System.Windows.Forms.RadioButton
    Friend WithEvents radUHFGen2ConstantEPC As System.Windows.Forms.RadioButton
    Friend WithEvents grpISO15693InSight As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rdoISO15693InSightASCII As System.Windows.Forms.RadioButton
    Friend WithEvents rdoISO15693InsightHex As System.Windows.Forms.RadioButton
    Friend WithEvents txtISO15693InSightToolName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboASPJJRFIDType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtZalbeNexBlockData As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtZalbeNexAFI As System.Windows.Forms.TextBox
End Class
