Imports System.IO

''' <summary>
''' Covers the main window's list commands: opening a semicolon-separated file, saving through three
''' commands, adding, copying, deleting and moving rows, renumbering, and sorting by column. Each
''' file is written into the test's own folder under the header that saving writes. Every dialog the
''' form opens is answered in advance with Answer. Rows are compared as their subitems joined by
''' semicolons, so the trailing separator of each file line never shows in Row.
''' </summary>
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
        ' The title ends with the name of the opened file.
        Assert.Equal("HOI Leader Editor - leaders.csv", F.Text)

        Dim caption As String = Nothing
        ' The second line has only three fields, so opening fails with an error box, which is
        ' answered OK, and the list is left empty.
        Answer(Choose(WriteList("short.csv", "Rommel;1;GER;3;37;4;5;6;0;Face;x;", "Halsey;2;USA")), Sub(w)
                                                                                                    caption = w.Text
                                                                                                    Press("OK")(w)
                                                                                                End Sub)
        Click(F.ToolBarButton2)
        Assert.Equal("Error", caption)
        Assert.Empty(F.ListView1.Items)
    End Sub

    <Fact>
    Sub EachSaveWritesTheListThatOpensBackTheSame()
        OpenList("Rommel;7;GER;3;37;4;5;6;0;Face;x;", "Halsey;8;USA;2;9216;3;1;2;1;Pic;x;")
        ' Adds a default Unnamed Leader row, so each save writes three rows.
        F.MenuItem15.PerformClick()
        Dim saves As New Dictionary(Of String, Action) From {
            {"toolbar.csv", Sub() Click(F.ToolBarButton6)}, {"file.csv", Sub() F.MenuItem5.PerformClick()}, {"list.csv", Sub() F.MenuItem14.PerformClick()}}
        For Each save In saves
            Answer(Choose(Path.Combine(Dir, save.Key)))
            save.Value.Invoke()
            ' The header comes first, and saved lines keep their trailing semicolon.
            Assert.Equal({Header, "Rommel;7;GER;3;37;4;5;6;0;Face;x;", "Halsey;8;USA;2;9216;3;1;2;1;Pic;x;", "Unnamed Leader;111;XXX;0;0;0;0;0;0;Unknown;x;"}, File.ReadAllLines(Path.Combine(Dir, save.Key)))
            Assert.Equal("HOI Leader Editor - " & save.Key, F.Text)
        Next
        ' Clearing first proves that the three rows checked below come from the file.
        F.ListView1.Items.Clear()
        ' After the file is chosen, a second modal window is answered OK.
        Answer(Choose(Path.Combine(Dir, "list.csv")), Press("OK"))
        Click(F.ToolBarButton2)
        Assert.Equal("Halsey;8;USA;2;9216;3;1;2;1;Pic;x", Row(1))
        Assert.Equal("Unnamed Leader;111;XXX;0;0;0;0;0;0;Unknown;x", Row(2))
        Assert.Equal(3, F.ListView1.Items.Count)
    End Sub

    <Fact>
    Sub AddCopyAndDeleteRows()
        ' The toolbar button and the menu item both add a default row, which gives two rows.
        Click(F.ToolBarButton7)
        F.MenuItem15.PerformClick()
        Assert.Equal("Unnamed Leader;111;XXX;0;0;0;0;0;0;Unknown;x", Row(1))
        Assert.Equal("2 leaders", F.StatusBar1.Text)
        Pick(0)
        F.txtBoxName.Text = "First"
        ' The copy goes directly after the selected row and carries the edited name, because panel
        ' edits are already in the row.
        F.MenuItem18.PerformClick()
        Assert.Equal("First,First,Unnamed Leader", Names())
        Assert.Equal(Row(0), Row(1))
        ' The copy's subitems sit on the same line as its item.
        Assert.Equal(F.ListView1.Items(1).Bounds.Y, F.ListView1.Items(1).SubItems(1).Bounds.Y)
        Assert.False(F.ListView1.Items(1).Selected)

        F.MenuItem11.PerformClick()
        Raise(F.ListView1, "OnClick", EventArgs.Empty)
        ' After MenuItem11 and a click with no row picked, row commands 9, 11 and 16 are all
        ' disabled.
        Assert.False(F.MenuItem9.Enabled Or F.MenuItem11.Enabled Or F.MenuItem16.Enabled)
        Pick(0)
        Click(F.ToolBarButton3)
        Pick(0)
        F.MenuItem9.PerformClick()
        Assert.Empty(F.ListView1.Items)
        ' Once the last row is deleted, the panel and every row command are turned off.
        Assert.False(F.Panel1.Enabled)
        Assert.False(F.MenuItem9.Enabled Or F.MenuItem11.Enabled Or F.MenuItem16.Enabled Or F.MenuItem18.Enabled Or F.MenuItem22.Enabled)
    End Sub

    Private Function Names() As String
        Return String.Join(",", F.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Function

    <Fact>
    Sub MoveUpAndDownByMenuAndKeysStopsAtTheEnds()
        OpenList("A;1;GER;3;0;4;5;6;0;P;x;", "B;2;GER;3;0;4;5;6;0;P;x;", "C;3;GER;3;0;4;5;6;0;P;x;")
        Pick(0)
        ' Moving up from the top row changes nothing.
        F.MenuItem24.PerformClick()
        Assert.Equal("A,B,C", Names())
        F.MenuMoveDownItem.PerformClick()
        Assert.Equal("B,A,C", Names())
        ' F12 moves the row down like the menu item does; at the last row it does nothing.
        Raise(F.ListView1, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.Equal("B,C,A", Names())
        Raise(F.ListView1, "OnKeyDown", New KeyEventArgs(Keys.F12))
        Assert.Equal("B,C,A", Names())
        ' F11 moves the row up, and the selection stays on A, so the panel still shows it.
        Raise(F.ListView1, "OnKeyDown", New KeyEventArgs(Keys.F11))
        Assert.Equal("B,A,C", Names())
        Assert.Equal("A", F.txtBoxName.Text)
    End Sub

    <Fact>
    Sub RecalculateIdsAndCountryTagsFromTheFirstRow()
        OpenList("A;500;GER;3;0;4;5;6;0;P;x;", "B;7;USA;3;0;4;5;6;0;P;x;", "C;3;ITA;3;0;4;5;6;0;P;x;")
        F.MenuItem17.PerformClick()
        F.MenuItem19.PerformClick()
        ' The first row keeps ID 500 and tag GER; the later rows get 501 and 502 and take GER.
        ' Substring(0, 9) covers the name, ID and country.
        Assert.Equal("A;500;GER|B;501;GER|C;502;GER", String.Join("|", Enumerable.Range(0, 3).Select(Function(i) Row(i).Substring(0, 9))))
    End Sub

    <Fact>
    Sub ColumnClickSortsAndASecondClickReverses()
        OpenList("b;10;GER;3;0;4;5;6;0;P;x;", "C;9;USA;3;0;4;5;6;0;P;x;", "a;2;ITA;3;0;4;5;6;0;P;x;")
        ' Names sort ignoring case, so a comes before C.
        Raise(F.ListView1, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal("a,b,C", Names())
        ' A second click on the same column reverses the order.
        Raise(F.ListView1, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal("C,b,a", Names())
        ' A new column sorts ascending, and IDs sort as text: "10" < "2" < "9" gives b, a, C.
        Raise(F.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal("b,a,C", Names())
    End Sub
End Class
