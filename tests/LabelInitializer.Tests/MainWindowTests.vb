''' <summary>
''' Checks two frmMain menu commands: toggling the toolbar and closing all MDI child windows.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub ToolbarMenuHidesAndShowsTheToolbar()
        Using main As New frmMain()
            main.Show()
            main.ToolBarMenuItem.PerformClick()
            Assert.False(main.MainToolStrip.Visible)
            main.ToolBarMenuItem.PerformClick()
            Assert.True(main.MainToolStrip.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CloseAllClosesTheChildWindows()
        Using main As New frmMain()
            main.Show()
            ' Setting MdiParent throws unless main is an MDI container, so this test also requires
            ' frmMain to be one.
            Dim child As New Form() With {.MdiParent = main}
            child.Show()
            main.CloseAllMenuItem.PerformClick()
            Assert.Empty(main.MdiChildren)
        End Using
    End Sub

End Class
