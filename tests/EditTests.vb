Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Checks the main window's edit panel. Picking a row copies its fields into the text boxes and
''' decodes the traits sum into checks, and the trait names change with the leader type. Panel edits
''' and trait toggles are written back into the same row. Each test opens its rows through OpenList
''' and selects one with Pick, so the panel always reflects the row clicked last. Portrait tests
''' first put a bitmap in the picture folder saved in Options, because the form looks images up
''' there.
''' </summary>
Public Class EditTests
    Inherits UiTest

    ''' <summary>
    ''' Joins the checked trait indices in ascending order, such as "0,2,5", so a whole check state
    ''' compares as one string.
    ''' </summary>
    Private Function Checks() As String
        Return String.Join(",", F.ChkListBoxTrait.CheckedIndices.Cast(Of Integer)())
    End Function

    <Fact>
    Sub ClickShowsFieldsAndDecodesTraitsPerType()
        OpenList("Rommel;7;GER;3;37;4;5;6;0;Face;x;", "Halsey;8;USA;2;9216;3;1;2;1;Pic;x;", "Galland;9;GER;1;20480;2;3;4;2;Ace;x;")
        Pick(0)
        Assert.True(F.Panel1.Enabled)
        ' The type box shows the row's type column, 0 here; the traits sum 37 appears only as
        ' checks.
        Assert.Equal("Rommel|7|GER|3|0|4|5|6|Face", String.Join("|", F.txtBoxName.Text, F.txtBoxId.Text, F.txtBoxCountry.Text, F.txtboxRank.Text,
            F.txtBoxType.Text, F.txtBoxSkill.Text, F.txtBoxExperience.Text, F.txtBoxLoyalty.Text, F.txtBoxPicture.Text))
        Assert.Equal("Logistics Wizard", F.ChkListBoxTrait.Items(0))
        ' 37 is 1 + 4 + 32, so a type 0 leader has indices 0, 2 and 5 checked.
        Assert.Equal("0,2,5", Checks())
        Pick(1)
        ' Another type swaps the trait names, and its sum decodes differently: 9216 gives checks 0
        ' and 3 here.
        Assert.Equal("Sea Wolf", F.ChkListBoxTrait.Items(0))
        Assert.Equal("0,3", Checks())
        Pick(2)
        Assert.Equal("Tank Buster", F.ChkListBoxTrait.Items(2))
        Assert.Equal("0,2", Checks())
    End Sub

    <Fact>
    Sub PanelEditsGoIntoTheSelectedRow()
        OpenList("Rommel;7;GER;3;37;4;5;6;0;Face;x;", "Halsey;8;USA;2;9216;3;1;2;1;Pic;x;")
        Pick(1)
        F.txtBoxName.Text = "Nimitz"
        F.txtBoxId.Text = "11"
        F.txtBoxCountry.Text = "AUS"
        F.txtboxRank.Text = "12"
        F.txtBoxSkill.Text = "13"
        F.txtBoxExperience.Text = "14"
        F.txtBoxLoyalty.Text = "15"
        F.txtBoxType.Text = "2"
        F.txtBoxPicture.Text = "Old"
        ' Every typed field lands in row 1, and the traits column keeps 9216 even though the type
        ' changed to 2; row 0 is untouched.
        Assert.Equal("Nimitz;11;AUS;12;9216;13;14;15;2;Old;x", Row(1))
        Assert.Equal("Rommel;7;GER;3;37;4;5;6;0;Face;x", Row(0))
    End Sub

    <Fact>
    Sub ToggledTraitsRebuildTheSumFromChecksAlone()
        OpenList("Rommel;7;GER;3;37;4;5;6;0;Face;x;", "Halsey;8;USA;2;9217;3;1;2;1;Pic;x;", "Galland;9;GER;1;20480;2;3;4;2;Ace;x;")
        ' Each tuple is the row, the trait index, the new check state and the expected sum.
        ' Halsey's 9217 carries a 1 that no check shows, so checking index 1 gives 11264, not
        ' 11265: the sum is rebuilt from the checked items, not adjusted. Galland loses 4096 when
        ' index 0 is cleared.
        For Each t In {Tuple.Create(0, 1, True, "39"), Tuple.Create(1, 1, True, "11264"), Tuple.Create(2, 0, False, "16384")}
            Pick(t.Item1)
            F.ChkListBoxTrait.SetItemChecked(t.Item2, t.Item3)
            ' After the last tuple this leaves index 0 selected, and the key presses below act on
            ' that item.
            F.ChkListBoxTrait.SelectedIndex = t.Item2
            Assert.Equal(t.Item4, F.ListView1.Items(t.Item1).SubItems(4).Text)
        Next
        ' Space toggles the selected trait without changing the selection.
        Raise(F.ChkListBoxTrait, "OnKeyDown", New KeyEventArgs(Keys.Space))
        Raise(F.ChkListBoxTrait, "OnKeyPress", New KeyPressEventArgs(" "c))
        Raise(F.ChkListBoxTrait, "OnKeyUp", New KeyEventArgs(Keys.Space))
        ' Space checked Galland's index 0 again, so the sum is back to its opened value.
        Assert.Equal("20480", F.ListView1.Items(2).SubItems(4).Text)
    End Sub

    ''' <summary>Puts Face.bmp in the picture folder set in Options.</summary>
    Private Sub AddPortrait()
        Using face As New Bitmap(4, 4)
            ' The file name matches the Picture field "Face" used by the rows in the tests below.
            face.Save(Path.Combine(Dir, "Face.bmp"), ImageFormat.Bmp)
        End Using
        SetOption("Path3", Dir)
    End Sub

    <Fact>
    Sub SelectionShowsTypeArtAndPortraitFromPictureFolder()
        AddPortrait()
        ' Types 0, 1 and 2 have background art and type 5 has none; no file in the folder matches
        ' Halsey's picture name None.
        OpenList("Rommel;7;GER;3;0;4;5;6;0;Face;x;", "Halsey;8;USA;2;0;3;1;2;1;None;x;", "Galland;9;GER;1;0;2;3;4;2;Face;x;", "Odd;10;GER;1;0;2;3;4;5;Face;x;")
        Pick(0)
        Assert.True(F.LeaderBGImage.Visible AndAlso F.LeaderBGImage.Image IsNot Nothing)
        Assert.True(F.LeaderPicture.Visible AndAlso F.LeaderPicture.Image IsNot Nothing)
        Pick(1)
        Assert.True(F.LeaderBGImage.Visible AndAlso F.LeaderBGImage.Image IsNot Nothing)
        ' A picture name with no matching file hides the portrait box.
        Assert.False(F.LeaderPicture.Visible)
        Pick(2)
        Assert.True(F.LeaderBGImage.Visible AndAlso F.LeaderBGImage.Image IsNot Nothing)
        Pick(3)
        ' An unknown type hides the background but still shows a portrait that was found.
        Assert.False(F.LeaderBGImage.Visible)
        Assert.True(F.LeaderPicture.Visible)
    End Sub

    <Fact>
    Sub PortraitButtonSetsPictureNameAndShowsIt()
        AddPortrait()
        OpenList("Rommel;7;GER;3;0;4;5;6;3;Old;x;")
        Pick(0)
        ' The answer is queued before the click, because PerformClick does not return until the
        ' modal file dialog closes.
        Answer(Choose(Path.Combine(Dir, "Face.bmp")))
        F.Button1.PerformClick()
        ' The picture name is kept without folder or extension, both in the box and in column 9 of
        ' the row.
        Assert.Equal("Face", F.txtBoxPicture.Text)
        Assert.Equal("Face", F.ListView1.Items(0).SubItems(9).Text)
        Assert.NotNull(F.LeaderPicture.Image)
    End Sub
End Class
