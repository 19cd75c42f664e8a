Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: a shown main window, its protected events raised, and the
''' modal windows a job opens answered by a timer. Each test gets its own folder and settings.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly F As New Form1()
    Protected ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Protected Const Header As String = "Name;ID;Country;Rank;Traits;Skill;Experience;Loyalty;Type;Picture;X;"
    Private Shared Pending As Timer

    Protected Sub New()
        Registry.CurrentUser.DeleteSubKeyTree("Software\HoiLeaderEditor", False)
        F.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Pending IsNot Nothing Then Pending.Dispose()
        For Each w As Form In Application.OpenForms.Cast(Of Form)().ToList()
            w.Dispose()
        Next
        Registry.CurrentUser.DeleteSubKeyTree("Software\HoiLeaderEditor", False)
        Directory.Delete(Dir, True)
    End Sub

    Protected Shared Sub SetOption(ByVal name As String, ByVal value As String)
        Registry.CurrentUser.CreateSubKey("Software\HoiLeaderEditor").SetValue(name, value)
    End Sub

    Protected Shared Sub Raise(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    Protected Sub Click(ByVal button As ToolBarButton)
        Raise(F.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(button))
    End Sub

    ''' <summary>Selects a row and clicks it.</summary>
    Protected Sub Pick(ByVal row As Integer)
        F.ListView1.Items(row).Selected = True
        Raise(F.ListView1, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Hands each next modal window, in turn, to the next action.</summary>
    Protected Shared Sub Answer(ByVal ParamArray acts() As Action(Of Form))
        If Pending IsNot Nothing Then Pending.Dispose()
        Dim done As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        Pending = t
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms
                                   If w.Modal AndAlso w.Visible AndAlso Not done.Contains(w) Then
                                       done.Add(w)
                                       If done.Count = acts.Length Then t.Stop()
                                       acts(done.Count - 1)(w)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Protected Shared Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(w) w.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Function

    ''' <summary>Types a path into a file dialog and accepts it.</summary>
    Protected Shared Function Choose(ByVal file As String) As Action(Of Form)
        Return Sub(w)
                   w.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   w.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>Writes a list under the header line that SaveFile writes; returns its path.</summary>
    Protected Function WriteList(ByVal name As String, ByVal ParamArray rows() As String) As String
        Dim file As String = Path.Combine(Dir, name)
        System.IO.File.WriteAllLines(file, New String() {Header}.Concat(rows))
        Return file
    End Function

    ''' <summary>Opens a list from the leader folder set in Options, where the Open dialog starts.</summary>
    Protected Sub OpenList(ByVal ParamArray rows() As String)
        SetOption("Path2", Dir)
        Answer(Choose(WriteList("leaders.csv", rows)))
        Click(F.ToolBarButton2)
    End Sub

    Protected Function Row(ByVal i As Integer) As String
        Return String.Join(";", F.ListView1.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
    End Function
End Class
