Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensOneTabWithTheCurrentBrowser()
        Ui.Run(Sub()
                   Dim main = Program.MyProject.Forms.Ibrowser
                   Assert.Same(main, IbrowserManager.MainForm)
                   Assert.True(main.tc.TabPages.Count >= 1)
                   Dim tab = DirectCast(main.tc.SelectedForm, frminvbrowser)
                   Assert.Same(tab.wb, IbrowserManager.CurrentWB)
               End Sub)
    End Sub
End Class
