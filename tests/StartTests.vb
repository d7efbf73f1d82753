Public Class StartTests

    <Fact>
    Sub MainWindowStartsOnMenuAndNewShowsPageOne()
        Ui.Run(Sub(form)
                   Assert.True(form.MenuToolStripMenuItem.Enabled)
                   Assert.False(form.Panel1.Visible)
                   Assert.False(form.Button5.Enabled)
                   form.NewToolStripMenuItem.PerformClick()
                   Assert.True(form.Panel1.Visible)
                   Assert.False(form.MenuToolStripMenuItem.Enabled)
               End Sub)
    End Sub
End Class
