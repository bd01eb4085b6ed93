Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class ApexBackgroundImage
        Public Shared Function Invoke() As Bitmap
            Return ImageResources.ApexBackground
        End Function
    End Class
    Friend NotInheritable Class BindingCurrentReader
        Public Shared Function Invoke(source As BindingSource) As Object
            ' BindingSource.Current is Nothing when the bound list is empty or has no current
            ' position. Check for that before casting the result, for example to DataRowView for
            ' RowViewRowReader.
            Return source.Current
        End Function
    End Class
    Friend NotInheritable Class ButtonBackColorSetter
        Public Shared Sub Invoke(b As Button, value As Color)
            b.BackColor = value
        End Sub
    End Class
    Friend NotInheritable Class ButtonTextReader
        Public Shared Function Invoke(button As ButtonBase) As String
            Return button.Text
        End Function
    End Class
    Friend NotInheritable Class ButtonTextSetter
        Public Shared Sub Invoke(button As ButtonBase, value As String)
            button.Text = value
        End Sub
    End Class
    Friend NotInheritable Class CaretPositioner
        Public Shared Sub Invoke(box As TextBoxBase, value As Integer)
            box.SelectionStart = value
        End Sub
    End Class
    Friend NotInheritable Class ChildControlByIndexReader
        Public Shared Function Invoke(controls As Control.ControlCollection, index As Integer) As Control
            ' The index lookup throws ArgumentOutOfRangeException for an index below zero or at or
            ' past Count. The key lookup in ChildControlByKeyReader returns Nothing instead of
            ' throwing.
            Return controls(index)
        End Function
    End Class
    Friend NotInheritable Class ChildControlByKeyReader
        Public Shared Function Invoke(controls As Control.ControlCollection, key As String) As Control
            ' The string indexer matches a direct child's Name without regard to case. For
            ' example, the key "btnok" finds a child named "btnOK". It returns Nothing when no
            ' child matches.
            Return controls(key)
        End Function
    End Class
    Friend NotInheritable Class ChildControlsReader
        Public Shared Function Invoke(c As Control) As Control.ControlCollection
            Return c.Controls
        End Function
    End Class
    Friend NotInheritable Class ColorEqualityChecker
        Public Shared Function Invoke(a As Color, b As Color) As Boolean
            ' Color equality compares a color's name and kind as well as its ARGB value. So
            ' Color.Red and Color.FromArgb(255, 0, 0) compare unequal here, although both draw as
            ' the same red.
            Return a = b
        End Function
    End Class
    Friend NotInheritable Class ColorInequalityChecker
        Public Shared Function Invoke(a As Color, b As Color) As Boolean
            ' This is the exact negation of ColorEqualityChecker, with the same rule. A named
            ' color and an unnamed color with matching ARGB give True here.
            Return a <> b
        End Function
    End Class
    Friend NotInheritable Class ComboIndexReader
        Public Shared Function Invoke(c As ComboBox) As Integer
            ' SelectedIndex is -1 when nothing is selected, including right after
            ' ComboItemsClearer empties the list.
            Return c.SelectedIndex
        End Function
    End Class
    Friend NotInheritable Class ComboIndexSetter
        Public Shared Sub Invoke(combo As ComboBox, index As Integer)
            ' An index of -1 clears the selection. Any other value outside 0 to Items.Count - 1
            ' throws ArgumentOutOfRangeException, so items must be added before an index is set.
            combo.SelectedIndex = index
        End Sub
    End Class
    Friend NotInheritable Class ComboItemAdder
        Public Shared Function Invoke(items As ComboBox.ObjectCollection, item As Object) As Integer
            ' Returns the zero-based position the item took, which is the end of the list unless
            ' the combo is sorted. A Nothing item throws ArgumentNullException.
            Return items.Add(item)
        End Function
    End Class
    Friend NotInheritable Class ComboItemCountReader
        Public Shared Function Invoke(items As ComboBox.ObjectCollection) As Integer
            Return items.Count
        End Function
    End Class
    Friend NotInheritable Class ComboItemFinder
        Public Shared Function Invoke(combo As ComboBox, text As String) As Integer
            ' Matches whole item text without regard to case and returns -1 when nothing matches.
            ' Passing that result straight to ComboIndexSetter clears the selection rather than
            ' throwing.
            Return combo.FindStringExact(text)
        End Function
    End Class
    Friend NotInheritable Class ComboItemsClearer
        Public Shared Sub Invoke(items As ComboBox.ObjectCollection)
            items.Clear()
        End Sub
    End Class
    Friend NotInheritable Class ComboItemsReader
        Public Shared Function Invoke(combo As ComboBox) As ComboBox.ObjectCollection
            Return combo.Items
        End Function
    End Class
    Friend NotInheritable Class ComboTextReader
        Public Shared Function Invoke(c As ComboBox) As String
            ' With the DropDown style, Text can hold typed text that matches no item. So it can
            ' differ from the selected item's text.
            Return c.Text
        End Function
    End Class
    Friend NotInheritable Class ControlBackColorReader
        Public Shared Function Invoke(c As Control) As Color
            Return c.BackColor
        End Function
    End Class
    Friend NotInheritable Class ControlBackColorSetter
        Public Shared Sub Invoke(c As Control, value As Color)
            c.BackColor = value
        End Sub
    End Class
    Friend NotInheritable Class ControlBackgroundImageSetter
        Public Shared Sub Invoke(c As Control, value As Image)
            c.BackgroundImage = value
        End Sub
    End Class
    Friend NotInheritable Class ControlEnabledSetter
        Public Shared Sub Invoke(c As Control, value As Boolean)
            c.Enabled = value
        End Sub
    End Class
    Friend NotInheritable Class ControlFocuser
        Public Shared Function Invoke(c As Control) As Boolean
            ' Focus returns False when the control cannot take focus, for example while it is
            ' hidden or disabled. The result therefore tells whether focus actually moved.
            Return c.Focus()
        End Function
    End Class
    Friend NotInheritable Class ControlHider
        Public Shared Sub Invoke(c As Control)
            ' Hide has the same effect as ControlVisibilitySetter with False.
            c.Hide()
        End Sub
    End Class
    Friend NotInheritable Class ControlInputValidator
        Public Shared Function Invoke(validator As NorthernApex.Windows.Forms.FormValidator, c As Control) As Boolean
            ' Forwards the control to FormValidator.Validate and returns its Boolean unchanged.
            Return validator.Validate(c)
        End Function
    End Class
    Friend NotInheritable Class ControlRefresher
        Public Shared Sub Invoke(c As Control)
            ' Refresh invalidates the control and its children and repaints them at once, without
            ' waiting for the message loop. This lets a text change show during long work on the
            ' UI thread.
            c.Refresh()
        End Sub
    End Class
    Friend NotInheritable Class ControlShower
        Public Shared Sub Invoke(c As Control)
            c.Show()
        End Sub
    End Class
    Friend NotInheritable Class ControlSystemColor
        Public Shared Function Invoke() As Color
            ' SystemColors.Control follows the user's current theme, so its ARGB value is not
            ' fixed. Because it is a system color, ColorEqualityChecker reports it unequal to a
            ' plain color with the same ARGB.
            Return SystemColors.Control
        End Function
    End Class
    Friend NotInheritable Class ControlTextSetter
        Public Shared Sub Invoke(c As Control, value As String)
            c.Text = value
        End Sub
    End Class
    Friend NotInheritable Class ControlVisibilitySetter
        Public Shared Sub Invoke(c As Control, value As Boolean)
            c.Visible = value
        End Sub
    End Class
    Friend NotInheritable Class FormBackColorSetter
        Public Shared Sub Invoke(f As Form, value As Color)
            f.BackColor = value
        End Sub
    End Class
    Friend NotInheritable Class FormCloser
        Public Shared Sub Invoke(f As Form)
            ' Close raises FormClosing, where a handler can cancel the close. A form shown
            ' modelessly is disposed after closing, while one shown with ShowDialog is only
            ' hidden.
            f.Close()
        End Sub
    End Class
    Friend NotInheritable Class FormsTimerFactory
        Public Shared Function Invoke(container As System.ComponentModel.IContainer) As System.Windows.Forms.Timer
            ' Passing the container adds the timer to it, so disposing the container also disposes
            ' the timer. The new timer starts disabled, with a 100 ms interval until one is set.
            Return New System.Windows.Forms.Timer(container)
        End Function
    End Class
    Friend NotInheritable Class LabelTextReader
        Public Shared Function Invoke(l As Label) As String
            Return l.Text
        End Function
    End Class
    Friend NotInheritable Class LabelTextSetter
        Public Shared Sub Invoke(l As Label, value As String)
            l.Text = value
        End Sub
    End Class
    Friend NotInheritable Class LimeGreenColor
        Public Shared Function Invoke() As Color
            Return Color.LimeGreen
        End Function
    End Class
    Friend NotInheritable Class ListBoxItemAdder
        Public Shared Function Invoke(items As ListBox.ObjectCollection, item As Object) As Integer
            ' Returns the new item's index, at the end unless the list box is sorted, just as
            ' ComboItemAdder does.
            Return items.Add(item)
        End Function
    End Class
    Friend NotInheritable Class ListBoxItemInserter
        Public Shared Sub Invoke(items As ListBox.ObjectCollection, index As Integer, item As Object)
            ' Insert places the item at the index and shifts later items up by one. Inserting at 0
            ' into a three-item list moves the old first item to index 1. An index of Items.Count
            ' appends, and anything beyond it throws ArgumentOutOfRangeException.
            items.Insert(index, item)
        End Sub
    End Class
    Friend NotInheritable Class ListBoxItemsClearer
        Public Shared Sub Invoke(items As ListBox.ObjectCollection)
            items.Clear()
        End Sub
    End Class
    Friend NotInheritable Class ListBoxItemsReader
        Public Shared Function Invoke(list As ListBox) As ListBox.ObjectCollection
            Return list.Items
        End Function
    End Class
    Friend NotInheritable Class ListBoxScrollbarSetter
        Public Shared Sub Invoke(lb As ListBox, value As Boolean)
            ' The horizontal bar only appears when some item is wider than the list box.
            lb.HorizontalScrollbar = value
        End Sub
    End Class
    Friend NotInheritable Class MenuItemEnabledSetter
        Public Shared Sub Invoke(item As ToolStripMenuItem, value As Boolean)
            item.Enabled = value
        End Sub
    End Class
    Friend NotInheritable Class MessageBoxShower
        Public Shared Function Invoke(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            ' Blocks the calling thread until the user closes the box. Returns the DialogResult of
            ' the button pressed, for example DialogResult.No with MessageBoxButtons.YesNo.
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class
    Friend NotInheritable Class NumericUpDownMaximumSetter
        Public Shared Sub Invoke(n As NumericUpDown, value As Decimal)
            ' Setting Maximum below the current Minimum also lowers Minimum to it. A current Value
            ' above the new Maximum is pulled down to the new Maximum.
            n.Maximum = value
        End Sub
    End Class
    Friend NotInheritable Class NumericUpDownValueReader
        Public Shared Function Invoke(n As NumericUpDown) As Decimal
            Return n.Value
        End Function
    End Class
    Friend NotInheritable Class NumericUpDownValueSetter
        Public Shared Sub Invoke(n As NumericUpDown, value As Decimal)
            ' Throws ArgumentOutOfRangeException when the value lies outside Minimum to Maximum.
            ' With Maximum 10, setting 12 fails until NumericUpDownMaximumSetter raises Maximum to
            ' at least 12.
            n.Value = value
        End Sub
    End Class
    Friend NotInheritable Class PictureBoxImageSetter
        Public Shared Sub Invoke(box As PictureBox, value As Image)
            ' The previous image is replaced but not disposed.
            box.Image = value
        End Sub
    End Class
    Friend NotInheritable Class RadioCheckedReader
        Public Shared Function Invoke(r As RadioButton) As Boolean
            Return r.Checked
        End Function
    End Class
    Friend NotInheritable Class RadioCheckedSetter
        Public Shared Sub Invoke(r As RadioButton, value As Boolean)
            ' Setting True also clears the other radio buttons in the same container whose
            ' AutoCheck is on.
            r.Checked = value
        End Sub
    End Class
    Friend NotInheritable Class RedColor
        Public Shared Function Invoke() As Color
            Return Color.Red
        End Function
    End Class
    Friend NotInheritable Class TextBoxCasingSetter
        Public Shared Sub Invoke(box As TextBox, value As CharacterCasing)
            ' Upper or Lower converts characters as they are typed. Normal leaves them as entered.
            box.CharacterCasing = value
        End Sub
    End Class
    Friend NotInheritable Class TextBoxMaxLengthSetter
        Public Shared Sub Invoke(box As TextBoxBase, value As Integer)
            ' A MaxLength of 0 means the control's default maximum. Only later typing is limited:
            ' text already longer than the new limit is not trimmed.
            box.MaxLength = value
        End Sub
    End Class
    Friend NotInheritable Class TextBoxTextReader
        Public Shared Function Invoke(box As TextBox) As String
            Return box.Text
        End Function
    End Class
    Friend NotInheritable Class TextBoxTextSetter
        Public Shared Sub Invoke(box As TextBox, value As String)
            box.Text = value
        End Sub
    End Class
    Friend NotInheritable Class ToolStripButtonEnabledSetter
        Public Shared Sub Invoke(item As ToolStripButton, value As Boolean)
            item.Enabled = value
        End Sub
    End Class
    Friend NotInheritable Class ToolStripItemTextSetter
        Public Shared Sub Invoke(item As ToolStripItem, value As String)
            item.Text = value
        End Sub
    End Class
    Friend NotInheritable Class ToolTipCaptionSetter
        Public Shared Sub Invoke(tip As ToolTip, c As Control, caption As String)
            ' An empty or Nothing caption removes the tip from that control.
            tip.SetToolTip(c, caption)
        End Sub
    End Class
    Friend NotInheritable Class WaitFormFactory
        Public Shared Function Invoke(message As String, opacity As Double) As frmWait
            ' Builds a new frmWait each call, passing the message and opacity through unchanged.
            Return New frmWait(message, opacity)
        End Function
    End Class
    Friend NotInheritable Class WhiteColor
        Public Shared Function Invoke() As Color
            Return Color.White
        End Function
    End Class
    Friend NotInheritable Class WindowSystemColor
        Public Shared Function Invoke() As Color
            Return SystemColors.Window
        End Function
    End Class
End Namespace
