' Stands in for the vendor form validator NorthernApex.Windows.Forms.FormValidator: checks the controls
' given to it (by a custom function or a regular expression) when they are validated, and marks a
' failing control with an ErrorProvider.
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace NorthernApex.Windows.Forms

    Public Class FormValidator
        Public Delegate Function CustomValidator(control As Control) As Boolean

        Private ReadOnly _checks As New Dictionary(Of Control, CustomValidator)
        Private ReadOnly _messages As New Dictionary(Of Control, String)
        Private ReadOnly _errors As New ErrorProvider()

        ''' <param name="message">Error text shown at the control; Nothing gives a default text.</param>
        ''' <param name="validateOnChange">Also check while the text changes, not only on Validating.</param>
        Public Sub AddValidatorByControl(control As Control, message As String, validator As CustomValidator, validateOnChange As Boolean)
            RemoveControl(control)
            _checks(control) = validator
            _messages(control) = If(message, "Invalid value.")
            AddHandler control.Validating, AddressOf OnValidating
            If validateOnChange Then AddHandler control.TextChanged, AddressOf OnTextChanged
        End Sub

        ''' <summary>Valid when the control's trimmed text matches pattern.</summary>
        Public Sub AddControl(control As Control, message As String, pattern As String, validateOnChange As Boolean)
            AddValidatorByControl(control, message, Function(c) Regex.IsMatch(c.Text.Trim(), pattern), validateOnChange)
        End Sub

        Public Sub RemoveControl(control As Control)
            If Not _checks.Remove(control) Then Return
            _messages.Remove(control)
            RemoveHandler control.Validating, AddressOf OnValidating
            RemoveHandler control.TextChanged, AddressOf OnTextChanged
            _errors.SetError(control, String.Empty)
        End Sub

        ''' <summary>Checks one control and marks or clears its error; a control not added is valid.</summary>
        Public Function Validate(control As Control) As Boolean
            Dim check As CustomValidator = Nothing
            If Not _checks.TryGetValue(control, check) Then Return True
            Dim valid = check(control)
            _errors.SetError(control, If(valid, String.Empty, _messages(control)))
            Return valid
        End Function

        Private Sub OnValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
            Validate(DirectCast(sender, Control))
        End Sub

        Private Sub OnTextChanged(sender As Object, e As EventArgs)
            Validate(DirectCast(sender, Control))
        End Sub
    End Class
End Namespace
