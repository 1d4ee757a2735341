Public Class StartTests
    <Fact>
    Public Sub MainShowsTheMainWindowListeningWithoutAnError()
        TestProgram.Start()
        Assert.True(OnUi(Function() MainWindow.Visible))
        Assert.NotNull(OnUi(Function() MainWindow.rc))
        Assert.Empty(TestProgram.Errors)
    End Sub
End Class
