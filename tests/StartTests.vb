''' <summary>
''' Checks what the main window shows on start: its default title, five toolbar images and an icon.
''' It also covers the About window, which opens from both the Help menu and the toolbar, and the
''' exit prompt.
''' </summary>
Public Class StartTests
    Inherits UiTest

    <Fact>
    Sub MainWindowLoadsTitleToolbarArtAndIcon()
        Assert.Equal("HOI Leader Editor - Unnamed.csv", F.Text)
        Assert.Equal(5, F.ImageList1.Images.Count)
        Assert.NotNull(F.Icon)
    End Sub

    <Fact>
    Sub AboutOpensFromHelpMenuAndToolbarAndOkClosesIt()
        For Each open As Action In New Action() {Sub() F.MenuItem7.PerformClick(), Sub() Click(F.ToolBarButton5)}
            open()
            ' Single throws unless exactly one About window is open, so each way of opening must
            ' show exactly one window.
            Dim about As Form2 = Application.OpenForms.OfType(Of Form2)().Single()
            Assert.Equal("About", about.Text)
            Assert.Equal("HOI Leader Editor", about.Label1.Text)
            about.BtnOk.PerformClick()
            ' OK closes the About window, and the close disposes it.
            Assert.True(about.IsDisposed)
        Next
    End Sub

    <Fact>
    Sub ExitAsksOnceYesClosesNoKeeps()
        Dim asked As Integer = 0
        ' Builds an answer that counts each question asked before pressing the named button.
        Dim say As Func(Of String, Action(Of Form)) = Function(answer) Sub(w)
                                                                          asked += 1
                                                                          Press(answer)(w)
                                                                      End Sub
        Answer(say("No"))
        F.MenuItem2.PerformClick()
        ' Answering No keeps the window open after a single question.
        Assert.Equal(1, asked)
        Assert.False(F.IsDisposed)

        ' A second question is answered No, so a close that asks again stays open and is seen.
        Answer(say("Yes"), say("No"))
        F.MenuItem2.PerformClick()
        Assert.Equal(2, asked)
        Assert.True(F.IsDisposed)
    End Sub
End Class
