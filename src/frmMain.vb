' Serves as the MDI host window. On load it sets up the logger, and its menu and toolbar handlers
' open tool windows as children of this form. Each tool window comes from that form type's shared
' Instance member, gets this form as MdiParent and is then shown, while the entries that opened it
' are disabled. The four action windows (verification, read-only verification, tag read and
' initialization) share one lock: opening any of them disables all eight of their entries, and
' EnableActionEntries turns those eight back on together.
Imports NorthernApex

Public Class frmMain

#Region " ( Private ) Main Form Events "

    Protected Overrides Sub OnLoad(e As System.EventArgs)
        ' Base OnLoad runs first, which raises the Load event, so any Load handlers run before the
        ' panel reorder and logger setup below.
        MyBase.OnLoad(e)
        ' The logo panel fills the client area too; behind the MDI client it leaves the child windows visible.
        Me.MainPanel.SendToBack()
        ' The logger is initialized before its settings are applied. The settings are built by
        ' passing the Debug level through TCUtilities.Logging.ToLoggerSettings.
        Logger.Initialize()
        Logger.UpdateSettings(TCUtilities.Logging.ToLoggerSettings(Logger.LogLevel.Debug))
    End Sub

#End Region

#Region " ( Private ) Methods "

#Region " ( Private ) Methods: Menu Strip "

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub TileToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllMenuItem.Click
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        ' MdiChildren returns an array snapshot, so closing a child inside the loop does not
        ' disturb the enumeration. A child that cancels its FormClosing stays open.
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        frmAbout.ShowAbout()
    End Sub

#End Region

#Region " ( Private ) Methods: Tool Strip Toolbar "

    Private Sub Profiles_Click(sender As Object, e As EventArgs) Handles ProfilesToolButton.Click, ProfilesMenuItem.Click
        ' Both the toolbar button and the menu item raise this handler, so both are disabled to
        ' keep either route from opening the window again while it is shown.
        Me.ProfilesToolButton.Enabled = False
        Me.ProfilesMenuItem.Enabled = False
        ' The instance is made a child of this window before Show, so it opens inside the MDI
        ' client area.
        Dim profiles As frmProfiles = frmProfiles.Instance
        profiles.MdiParent = Me
        profiles.Show()
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolBarMenuItem.Click
        ' Toolbar visibility follows the menu item's Checked value as it stands when Click is
        ' raised.
        Me.MainToolStrip.Visible = Me.ToolBarMenuItem.Checked
    End Sub

    Private Sub VerificationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerificationMenuItem.Click, VerificationToolButton.Click
        ' All eight entries of the four action windows are disabled, not just this window's own,
        ' so only one action window can be started at a time. EnableActionEntries reverses exactly
        ' this set.
        Me.VerificationToolButton.Enabled = False
        Me.InitializationToolButton.Enabled = False
        Me.RoVerificationToolButton.Enabled = False
        Me.TagReadToolButton.Enabled = False
        Me.VerificationMenuItem.Enabled = False
        Me.InitializationMenuItem.Enabled = False
        Me.ReadOnlyVerificationMenuItem.Enabled = False
        Me.TagReadMenuItem.Enabled = False
        Dim verify As frmVerify = frmVerify.Instance
        verify.MdiParent = Me
        verify.Show()
    End Sub

    ''' <summary>
    ''' Closing an action window re-enables the four entry points together.
    ''' </summary>
    Friend Sub EnableActionEntries()
        ' This array must list the same eight items that the four action handlers disable. An item
        ' disabled there but missing here would stay disabled after the action window closes.
        For Each entry As ToolStripItem In New ToolStripItem() {VerificationToolButton, InitializationToolButton, RoVerificationToolButton, TagReadToolButton, VerificationMenuItem, InitializationMenuItem, ReadOnlyVerificationMenuItem, TagReadMenuItem}
            entry.Enabled = True
        Next
    End Sub

    Private Sub ReadVerify_Click(sender As Object, e As EventArgs) Handles ReadOnlyVerificationMenuItem.Click, RoVerificationToolButton.Click
        ' Same eight-entry lock as the verification handler, applied before the read-only
        ' verification window is shown.
        Me.VerificationToolButton.Enabled = False
        Me.InitializationToolButton.Enabled = False
        Me.RoVerificationToolButton.Enabled = False
        Me.TagReadToolButton.Enabled = False
        Me.VerificationMenuItem.Enabled = False
        Me.InitializationMenuItem.Enabled = False
        Me.ReadOnlyVerificationMenuItem.Enabled = False
        Me.TagReadMenuItem.Enabled = False
        Dim roverify As frmReadVerify = frmReadVerify.Instance
        roverify.MdiParent = Me
        roverify.Show()
    End Sub

    Private Sub TagReadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TagReadMenuItem.Click, TagReadToolButton.Click
        ' Same eight-entry lock, so the tag read window cannot run alongside another action
        ' window.
        Me.VerificationToolButton.Enabled = False
        Me.InitializationToolButton.Enabled = False
        Me.RoVerificationToolButton.Enabled = False
        Me.TagReadToolButton.Enabled = False
        Me.VerificationMenuItem.Enabled = False
        Me.InitializationMenuItem.Enabled = False
        Me.ReadOnlyVerificationMenuItem.Enabled = False
        Me.TagReadMenuItem.Enabled = False
        Dim tagread As frmTagRead = frmTagRead.Instance
        tagread.MdiParent = Me
        tagread.Show()
    End Sub

    Private Sub ReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportsMenuItem.Click, ReportsToolButton.Click
        ' Reports has its own pair of entries outside the action lock, so a report viewer can be
        ' open at the same time as an action window.
        Me.ReportsMenuItem.Enabled = False
        Me.ReportsToolButton.Enabled = False
        Dim reportViewer As frmRptViewer = frmRptViewer.Instance
        reportViewer.MdiParent = Me
        reportViewer.Show()
    End Sub

    Private Sub LogViewerToolStripButton_Click(sender As Object, e As EventArgs) Handles LogViewerMenuItem.Click, LogViewerToolButton.Click
        ' The log viewer is likewise outside the action lock, and only its own two entries are
        ' disabled.
        Me.LogViewerMenuItem.Enabled = False
        Me.LogViewerToolButton.Enabled = False
        Dim logViewer As frmLogViewer = frmLogViewer.Instance
        logViewer.MdiParent = Me
        logViewer.Show()
    End Sub

    Private Sub InitializationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitializationMenuItem.Click, InitializationToolButton.Click
        ' Same eight-entry lock as the other action handlers, applied before the initialization
        ' window is shown.
        Me.VerificationToolButton.Enabled = False
        Me.InitializationToolButton.Enabled = False
        Me.RoVerificationToolButton.Enabled = False
        Me.TagReadToolButton.Enabled = False
        Me.VerificationMenuItem.Enabled = False
        Me.InitializationMenuItem.Enabled = False
        Me.ReadOnlyVerificationMenuItem.Enabled = False
        Me.TagReadMenuItem.Enabled = False
        Dim InitializeSingle As frmInitializeNEW = frmInitializeNEW.Instance
        InitializeSingle.MdiParent = Me
        InitializeSingle.Show()
    End Sub

    Private Sub PLCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlcMenuItem.Click
        ' The PLC window has only a menu entry, so that single item is all that gets disabled.
        Me.PlcMenuItem.Enabled = False
        Dim frm As frmPLC = frmPLC.Instance
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub LR200ReaderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Tilr200MenuItem.Click
        ' Only the menu item opens this reader window, so it alone is disabled.
        Me.Tilr200MenuItem.Enabled = False
        Dim frm As frmLR200 = frmLR200.Instance
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub UHFReaderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UhfReaderMenuItem.Click
        ' As with the other reader window, disabling the single menu item blocks a second open
        ' from here.
        Me.UhfReaderMenuItem.Enabled = False
        Dim frm As frmUHFReader = frmUHFReader.Instance
        frm.MdiParent = Me
        frm.Show()
    End Sub

#End Region

#End Region

End Class
