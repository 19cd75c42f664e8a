Public Class StartTests
    Inherits UiTest

    <Fact>
    Sub MainWindowLoadsTitleToolbarArtAndIcon()
        Assert.Equal("HOI Leader Editor - Unnamed.csv", F.Text)
        Assert.Equal(5, F.ImageList1.Images.Count)
        Assert.NotNull(F.Icon)
    End Sub
End Class
