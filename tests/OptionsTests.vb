Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Checks that the Options window saves its folder boxes and picture check boxes under the per-user
''' registry key on OK, shows them again when reopened, and writes nothing on Cancel. OpenOptions
''' opens the window from the menu and finds it among the open forms, so it expects the window to be
''' shown without blocking. Other checks cover where the Open dialog starts and which boxes each
''' Browse button fills.
''' </summary>
Public Class OptionsTests
    Inherits UiTest

    Private Function OpenOptions() As FrmOptions
        F.MenuItem25.PerformClick()
        ' Single throws unless exactly one Options window is open.
        Return Application.OpenForms.OfType(Of FrmOptions)().Single()
    End Function

    <Fact>
    Sub OkIsReadBackByOptionsAndOpenCancelWritesNothing()
        Dim o As FrmOptions = OpenOptions()
        o.TxtBoxMainDir.Text = "/games/hoi"
        o.TxtBoxLeaderDir.Text = Dir
        o.TxtBoxPictureDir.Text = "/games/pics"
        o.ChkBoxLeaderTypePic.Checked = True
        o.BtnOk.PerformClick()

        o = OpenOptions()
        Assert.Equal("/games/hoi", o.TxtBoxMainDir.Text)
        Assert.Equal(Dir, o.TxtBoxLeaderDir.Text)
        Assert.Equal("/games/pics", o.TxtBoxPictureDir.Text)
        ' The picture check box that was not touched stays unchecked.
        Assert.False(o.ChkBoxLeaderPic.Checked)
        Assert.True(o.ChkBoxLeaderTypePic.Checked)
        o.Dispose()

        Dim start As String = Nothing
        Answer(Sub(w)
                   ' The Open dialog's start folder is read while the dialog is shown, then the
                   ' dialog is cancelled.
                   start = F.OpenFileDialog1.InitialDirectory
                   Press("Cancel")(w)
               End Sub)
        Click(F.ToolBarButton2)
        Assert.Equal(Dir, start)

        ' The key is removed first, so its absence afterwards shows that Cancel wrote nothing.
        Registry.CurrentUser.DeleteSubKeyTree("Software\HoiLeaderEditor")
        o = OpenOptions()
        o.TxtBoxMainDir.Text = "/elsewhere"
        o.BtnCancel.PerformClick()
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\HoiLeaderEditor"))
    End Sub

    <Fact>
    Sub EachBrowseButtonFillsItsOwnBoxes()
        Dim main As String = Directory.CreateDirectory(Path.Combine(Dir, "main")).FullName
        Dim leaders As String = Directory.CreateDirectory(Path.Combine(Dir, "leaders")).FullName
        Dim pics As String = Directory.CreateDirectory(Path.Combine(Dir, "pics")).FullName
        SetOption("Path1", main)
        SetOption("Path2", leaders)
        SetOption("Path3", pics)
        Dim o As FrmOptions = OpenOptions()
        Dim boxes As Func(Of String) = Function() o.TxtBoxMainDir.Text & "|" & o.TxtBoxLeaderDir.Text & "|" & o.TxtBoxPictureDir.Text
        o.TxtBoxMainDir.Text = "m" : o.TxtBoxLeaderDir.Text = "l" : o.TxtBoxPictureDir.Text = "p"

        ' Each folder dialog is accepted as it opens, so each box gets the saved folder that its
        ' dialog starts from.
        Answer(Press("OK"))
        o.Button1.PerformClick()
        Assert.Equal("m|" & leaders & "|p", boxes())
        Answer(Press("OK"))
        o.Button2.PerformClick()
        Assert.Equal("m|" & leaders & "|" & pics, boxes())
        Answer(Press("OK"))
        o.Button3.PerformClick()
        ' Choosing the main folder also sets the leader and picture boxes to fixed subfolders
        ' under it.
        Assert.Equal(main & "|" & main & "/db/leaders|" & main & "/GFX/Interface/pics", boxes())
    End Sub
End Class
