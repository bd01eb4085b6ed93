Partial Class frmDataDefinition
    Inherits System.Windows.Forms.Form

    Friend WithEvents EntryMaskBox01 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame01 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox02 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame02 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox03 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame03 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox04 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame04 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox05 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame05 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox06 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame06 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox07 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame07 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox08 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame08 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox09 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame09 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame10 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame11 As System.Windows.Forms.GroupBox
    Friend WithEvents EntryMaskBox12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents EntryGroupFrame12 As System.Windows.Forms.GroupBox

End Class
