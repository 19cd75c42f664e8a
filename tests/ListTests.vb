Public Class ListTests
    Inherits UiTest

    <Fact>
    Sub OpenReadsRowsAndRejectsShortLines()
        OpenList("Rommel;1;GER;3;37;4;5;6;0;Face;x;", "Halsey;2;USA;2;9216;3;1;2;1;Pic;x;")
        Assert.Equal(2, F.ListView1.Items.Count)
        Assert.Equal("Rommel;1;GER;3;37;4;5;6;0;Face;x", Row(0))
        Assert.Equal("Halsey;2;USA;2;9216;3;1;2;1;Pic;x", Row(1))
        Assert.Equal("2 leaders", F.StatusBar1.Text)
        Assert.True(F.ToolBarButton6.Enabled)
        Assert.Equal("HOI Leader Editor - leaders.csv", F.Text)

        Dim caption As String = Nothing
        Answer(Choose(WriteList("short.csv", "Rommel;1;GER;3;37;4;5;6;0;Face;x;", "Halsey;2;USA")), Sub(w)
                                                                                                    caption = w.Text
                                                                                                    Press("OK")(w)
                                                                                                End Sub)
        Click(F.ToolBarButton2)
        Assert.Equal("Error", caption)
        Assert.Empty(F.ListView1.Items)
    End Sub
End Class
