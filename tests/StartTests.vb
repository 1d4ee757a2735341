Public Class StartTests
    <Fact>
    Public Sub MainShowsTheMainWindowListeningWithoutAnError()
        TestProgram.Start()
        Assert.True(OnUi(Function() MainWindow.Visible))
        Assert.NotNull(OnUi(Function() MainWindow.rc))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub HideAndTheTraysShowHideAndShowTheMainWindow()
        TestProgram.Start()
        OnUi(Sub()
                 MainWindow.btnHide.PerformClick()
                 Assert.False(MainWindow.Visible)
                 MainWindow.mnuSysTrayShow.PerformClick()
                 Assert.True(MainWindow.Visible)
             End Sub)
    End Sub
End Class
