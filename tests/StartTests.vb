''' <summary>
''' Checks the start state: the menu item is enabled, no page panel is visible and Button5 is
''' disabled. The New menu item then shows Panel1 and disables the menu item.
''' </summary>
Public Class StartTests

    <Fact>
    Sub MainWindowStartsOnMenuAndNewShowsPageOne()
        Ui.Run(Sub(form)
                   Assert.True(form.MenuToolStripMenuItem.Enabled)
                   Assert.DoesNotContain({form.Panel1, form.Panel2, form.Panel3, form.Panel4, form.Panel5, form.Panel6}, Function(page) page.Visible)
                   Assert.False(form.Button5.Enabled)
                   form.NewToolStripMenuItem.PerformClick()
                   Assert.True(form.Panel1.Visible)
                   Assert.False(form.MenuToolStripMenuItem.Enabled)
               End Sub)
    End Sub
End Class
