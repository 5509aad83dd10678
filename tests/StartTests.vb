''' <summary>
''' Starts the main window for HGM8152 in language "1" and checks what follows from those saved
''' settings: the window title, the first tree caption, the checked English menu item, the running
''' main timer and the configured controller name; Dispose stops the program after the test.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Program.Stop())
    End Sub

    <Fact>
    Public Sub TheMainWindowOpensWithTheSavedModelsTreeInTheSavedLanguage()
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8152", "1")
                   Assert.StartsWith("HGM8152  V", main.Text)
                   Assert.Equal("Module", main.TreeView1.Nodes(0).Text)
                   Assert.True(main.英文EnglishToolStripMenuItem.Checked)
                   Assert.True(main.TmrMain.Enabled)
                   Assert.Equal("HGM8152", Define.ConfigControl.ConName)
               End Sub)
    End Sub
End Class
