' Keeps one reusable profiles window through a lazily created shared instance, and re-enables the
' main form's profiles menu item and toolbar button when that window closes.
Imports NorthernApex
Imports NorthernApex.RFID
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.Windows.Forms

Partial Public Class frmProfiles
    ''' <summary>
    ''' True when the embedded integer read here is nonzero; it is read once, each time a form
    ''' instance is constructed.
    ''' </summary>
    Private _isFeatureEnabled As Boolean = Singletons.EmbeddedData.ReadInt32(20804) <> 0
    Private _epcPattern As String = Singletons.EmbeddedStrings.ReadString(25899)
    Private _proofDataList As List(Of iProofData)
    Private _epcValidator As FormValidator
    ''' <summary>
    ''' Each pattern is anchored at both ends and needs one to the stated count of characters, so an
    ''' empty string never matches; the hex patterns accept only uppercase A-F.
    ''' </summary>
    Private Const _hex24Pattern As String = "^[0-9A-F]{1,24}$"
    Private Const _ascii12Pattern As String = "^[\x20-\xFF]{1,12}$"
    Private Const _hex32Pattern As String = "^[0-9A-F]{1,32}$"
    Private Const _ascii16Pattern As String = "^[\x20-\xFF]{1,16}$"
    Private _profileValidator As FormValidator
    Private Const _hex48Pattern As String = "^[0-9A-F]{1,48}$"
    Private Const _hex2Pattern As String = "^[0-9A-F]{1,2}$"

    Private Shared _instance As frmProfiles

    Public Shared ReadOnly Property Instance As frmProfiles
        Get
            ' A disposed form cannot be shown again, so a fresh one replaces it.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmProfiles
            Return _instance
        End Get
    End Property

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub frmProfiles_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Lets the user reach the profiles window from the main form again once this one closes.
        My.Forms.frmMain.ProfilesMenuItem.Enabled = True
        My.Forms.frmMain.ProfilesToolButton.Enabled = True
    End Sub

End Class
