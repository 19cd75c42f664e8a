' Edits a list of leaders kept in ListView1, where each row is a name followed by ten subitem
' columns, loaded from and saved to semicolon-separated files. Clicking a row copies its columns
' into the text boxes of Panel1. Each box's TextChanged handler writes edits straight back to the
' same column of the selected row, so the ListView itself is the data that SaveFile writes. Column
' 4 holds the traits as a sum of bit values: FillChkListBoxTrait builds the check list for the
' type in column 8, SetChkListBoxTraits turns the sum into check marks, and the check list's
' handlers turn the marks back into a sum. Start folders for lists and portraits come from the
' current user's registry through ReadFromRegistry, and header clicks sort the rows through
' lvwColumnSorter.
Imports Microsoft.Win32
Imports System.IO
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        lvwColumnSorter = New ListViewColumnSorter()
        ' The sorter is attached once here. ListView1_ColumnClick afterwards only changes its
        ' SortColumn and Order and calls Sort, so it must exist before the first header click.
        ListView1.ListViewItemSorter = lvwColumnSorter


    End Sub

    ''' <summary>
    ''' Holds the current sort column and direction between header clicks. ListView1_ColumnClick
    ''' compares the clicked column against it to decide between flipping the direction and starting
    ''' a new ascending sort.
    ''' </summary>
    Private lvwColumnSorter As ListViewColumnSorter

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Close raises Form1_Closing, so the unsaved-changes prompt still runs and can cancel this
        ' exit.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the editor from the clicked row. The column map used throughout is 0 Name, 1 ID, 2
    ''' Country, 3 Rank, 4 Traits sum, 5 Skill, 6 Experience, 7 Loyalty, 8 Type, 9 Picture. Each
    ''' assignment can fire that box's TextChanged handler, which writes the same text back into the
    ''' row, so loading leaves the data unchanged.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count > 0 Then
            Panel1.Enabled = True
            MenuItem18.Enabled = True
            MenuItem22.Enabled = True
            txtBoxName.Text = ListView1.SelectedItems.Item(0).Text
            txtBoxId.Text = ListView1.SelectedItems.Item(0).SubItems(1).Text
            txtBoxCountry.Text = ListView1.SelectedItems.Item(0).SubItems(2).Text
            txtboxRank.Text = ListView1.SelectedItems.Item(0).SubItems(3).Text
            ' Type is set before the trait list is built because FillChkListBoxTrait and
            ' SetChkListBoxTraits both branch on txtBoxType.Text, not on the row.
            txtBoxType.Text = ListView1.SelectedItems.Item(0).SubItems(8).Text
            FillChkListBoxTrait()
            ' Runs outside the Try below, so column 4 must hold an integer, or the CInt inside it
            ' throws out of this handler.
            SetChkListBoxTraits()
            txtBoxExperience.Text = ListView1.SelectedItems.Item(0).SubItems(6).Text
            txtBoxLoyalty.Text = ListView1.SelectedItems.Item(0).SubItems(7).Text
            txtBoxSkill.Text = ListView1.SelectedItems.Item(0).SubItems(5).Text
            txtBoxPicture.Text = ListView1.SelectedItems.Item(0).SubItems(9).Text
            Try
                Dim strPath As String = Application.StartupPath
                LeaderPicture.Visible = True
                ' Each old image is disposed before being replaced, because Image.FromFile keeps
                ' its file open until the image is disposed.
                If Not LeaderPicture.Image Is Nothing Then LeaderPicture.Image.Dispose()
                LeaderPicture.Image = Nothing
                LeaderBGImage.Visible = True
                If Not LeaderBGImage.Image Is Nothing Then LeaderBGImage.Image.Dispose()
                LeaderBGImage.Image = Nothing
                ' The background picture depends only on the type: types 0, 1 and 2 load a picture
                ' from the program folder, and any other value hides the box.
                Select Case Me.txtBoxType.Text
                    Case "0" 'land leader 
                        Me.LeaderBGImage.Image = Image.FromFile(Path.Combine(strPath, "Land_Leader.jpg"))
                    Case "1" 'navy leader
                        Me.LeaderBGImage.Image = Image.FromFile(Path.Combine(strPath, "Naval_Leader.jpg"))
                    Case "2" 'Airforce leader
                        Me.LeaderBGImage.Image = Image.FromFile(Path.Combine(strPath, "Air_Leader.jpg"))
                    Case Else
                        LeaderBGImage.Visible = False
                End Select

                ' Portraits are read from <Path3>/<Picture>.bmp. A missing file hides the portrait
                ' box.
                If System.IO.File.Exists(ReadFromRegistry("Path3") & Path.DirectorySeparatorChar & txtBoxPicture.Text & ".bmp") = True Then
                    LeaderPicture.Image = Image.FromFile(ReadFromRegistry("Path3") & Path.DirectorySeparatorChar & txtBoxPicture.Text & ".bmp")
                Else
                    LeaderPicture.Visible = False
                End If
            Catch ex As Exception
                LeaderBGImage.Visible = False
                LeaderPicture.Visible = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Buttons are matched by their caption text, so renaming a button's text detaches it from its
    ''' action. Help reuses MenuItem7, which opens Form2.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If e.Button.Text = "Open" Then OpenFile()
        If e.Button.Text = "Save" Then SaveFile()
        If e.Button.Text = "Add" Then AddLeader()
        If e.Button.Text = "Del" Then RemoveLeader()
        If e.Button.Text = "Help" Then MenuItem7.PerformClick()
    End Sub

    ''' <summary>
    ''' Item order is the bit order. For land, item n is bit 2^n; navy starts at 1024 and air at
    ''' 4096. Adding or reordering entries here must be matched in SetChkListBoxTraits and
    ''' ChkListBoxTrait_SelectedIndexChanged. Any other type leaves the list empty.
    ''' </summary>
    Sub FillChkListBoxTrait()
        ' Clearing also drops every check mark, so SetChkListBoxTraits starts from an unchecked
        ' list and only has to set marks, never clear them.
        ChkListBoxTrait.Items.Clear()
        Select Case txtBoxType.Text
            Case "0" 'land leader 
                ChkListBoxTrait.Items.Add("Logistics Wizard")
                ChkListBoxTrait.Items.Add("Defensive Doctrine")
                ChkListBoxTrait.Items.Add("Offensive Doctrine")
                ChkListBoxTrait.Items.Add("Winter Specialist")
                ChkListBoxTrait.Items.Add("Trickster")
                ChkListBoxTrait.Items.Add("Engineer")
                ChkListBoxTrait.Items.Add("Fortress Buster")
                ChkListBoxTrait.Items.Add("Panzer Leader")
                ChkListBoxTrait.Items.Add("Commando")
                ChkListBoxTrait.Items.Add("Old Guard")
            Case "1" 'navy leader
                ChkListBoxTrait.Items.Add("Sea Wolf")
                ChkListBoxTrait.Items.Add("Blockade Runner")
                ChkListBoxTrait.Items.Add("Superior Tactician")
                ChkListBoxTrait.Items.Add("Spotter")
            Case "2" 'Airforce leader
                ChkListBoxTrait.Items.Add("Superior Tactician")
                ChkListBoxTrait.Items.Add("Spotter")
                ChkListBoxTrait.Items.Add("Tank Buster")
                ChkListBoxTrait.Items.Add("Carpet Bomber")
                ChkListBoxTrait.Items.Add("Night Flyer")
                ChkListBoxTrait.Items.Add("Fleet Destroyer")
        End Select
    End Sub

    ''' <summary>
    ''' Decodes the Traits value into check marks, testing the highest bit first and subtracting
    ''' each bit it finds. Land uses bits 1 to 512, navy uses 1024 to 8192, and air uses 4096 to
    ''' 131072. Example: a land value of 37 = 32 + 4 + 1 checks items 5, 2 and 0. The trait list
    ''' must already hold the items for the current type, so FillChkListBoxTrait has to run first.
    ''' </summary>
    Sub SetChkListBoxTraits()
        ' The sum is read from column 4 of the selected row, not from any box, so a row must be
        ' selected and the text must be an integer for CInt to succeed.
        Dim traits As Integer = CInt(ListView1.SelectedItems.Item(0).SubItems(4).Text)

        Select Case txtBoxType.Text
            Case "0" 'land leader
                If traits >= 512 Then
                    ChkListBoxTrait.SetItemChecked(9, True)
                    traits = traits - 512
                End If
                If traits >= 256 Then
                    ChkListBoxTrait.SetItemChecked(8, True)
                    traits = traits - 256
                End If
                If traits >= 128 Then
                    ChkListBoxTrait.SetItemChecked(7, True)
                    traits = traits - 128
                End If
                If traits >= 64 Then
                    ChkListBoxTrait.SetItemChecked(6, True)
                    traits = traits - 64
                End If
                If traits >= 32 Then
                    ChkListBoxTrait.SetItemChecked(5, True)
                    traits = traits - 32
                End If
                If traits >= 16 Then
                    ChkListBoxTrait.SetItemChecked(4, True)
                    traits = traits - 16
                End If
                If traits >= 8 Then
                    ChkListBoxTrait.SetItemChecked(3, True)
                    traits = traits - 8
                End If
                If traits >= 4 Then
                    ChkListBoxTrait.SetItemChecked(2, True)
                    traits = traits - 4
                End If
                If traits >= 2 Then
                    ChkListBoxTrait.SetItemChecked(1, True)
                    traits = traits - 2
                End If
                If traits >= 1 Then
                    ChkListBoxTrait.SetItemChecked(0, True)
                    traits = traits - 1
                End If
            ' Navy example: 3072 fails the 8192 and 4096 tests, checks item 1 at 2048 and then
            ' item 0 at 1024. Bits below 1024 stay in traits and are not shown.
            Case "1" 'navy leader 
                If traits >= 8192 Then
                    ChkListBoxTrait.SetItemChecked(3, True)
                    traits = traits - 8192
                End If

                If traits >= 4096 Then
                    ChkListBoxTrait.SetItemChecked(2, True)
                    traits = traits - 4096
                End If
                If traits >= 2048 Then
                    ChkListBoxTrait.SetItemChecked(1, True)
                    traits = traits - 2048
                End If

                If traits >= 1024 Then
                    ChkListBoxTrait.SetItemChecked(0, True)
                    traits = traits - 1024
                End If


            ' Air items 0 and 1 reuse 4096 and 8192, the same bits as navy items 2 and 3, so the
            ' type alone decides how a sum reads. Example: 20480 passes at 16384, checking item 2,
            ' and then at 4096, checking item 0.
            Case "2" 'Airforce leader
                If traits >= 131072 Then
                    ChkListBoxTrait.SetItemChecked(5, True)
                    traits = traits - 131072
                End If

                If traits >= 65536 Then
                    ChkListBoxTrait.SetItemChecked(4, True)
                    traits = traits - 65536
                End If
                If traits >= 32768 Then
                    ChkListBoxTrait.SetItemChecked(3, True)
                    traits = traits - 32768
                End If
                If traits >= 16384 Then
                    ChkListBoxTrait.SetItemChecked(2, True)
                    traits = traits - 16384
                End If

                If traits >= 8192 Then
                    ChkListBoxTrait.SetItemChecked(1, True)
                    traits = traits - 8192
                End If
                If traits >= 4096 Then
                    ChkListBoxTrait.SetItemChecked(0, True)
                    traits = traits - 4096
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The trait list is also emptied; FillChkListBoxTrait rebuilds it on the next click.
    ''' </summary>
    Sub EmptyControls()
        ' Both callers run this with no row selected, so the TextChanged handlers fired by each
        ' Clear find no selection and leave the rows untouched.
        txtBoxName.Clear()
        txtBoxId.Clear()
        txtBoxCountry.Clear()
        txtboxRank.Clear()
        txtBoxType.Clear()
        ChkListBoxTrait.Items.Clear()

        txtBoxExperience.Clear()
        txtBoxLoyalty.Clear()
        txtBoxSkill.Clear()
        txtBoxPicture.Clear()
        LeaderBGImage.Visible = False
        LeaderPicture.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the whole list with the rows of a chosen file. Every data line must split on ';'
    ''' into at least eleven fields, Name then columns 1 to 10. Extra fields, such as the empty one
    ''' after the trailing ';' that SaveFile writes, are ignored.
    ''' </summary>
    Sub OpenFile()
        OpenFileDialog1.Filter = "Leader files (*.csv)|*.csv"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        ' The dialog starts in the folder stored under Path2, read through ReadFromRegistry.
        OpenFileDialog1.InitialDirectory = ReadFromRegistry("Path2")

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim inObj As StreamReader
            Dim I As Integer = 0
            Dim Str() As String

            ' The old rows and the editor are cleared before reading, so a failed read ends with
            ' an empty list rather than the previous file.
            ListView1.Items.Clear()
            EmptyControls()

            Try
                inObj = New StreamReader(OpenFileDialog1.FileName)
                ' Peek returns -1 at end of file. A blank line splits into a single field, so
                ' reading Str(1) throws into the Catch and the whole load is dropped.
                While inObj.Peek() <> -1
                    Str = Split(inObj.ReadLine(), ";")
                    ' A first line whose first field contains "name", in any case, is treated as
                    ' the header row that SaveFile writes, and the next line is read in its place.
                    If I = 0 AndAlso InStr(LCase(Str(0)), "name") Then Str = Split(inObj.ReadLine(), ";")
                    ListView1.Items.Add(Str(0))
                    ' The number passed to SubItems.Add only becomes the starting text and is
                    ' replaced at once. Subitems take their column from call order, so the n-th
                    ' Add is column n.
                    ListView1.Items.Item(I).SubItems.Add(1).Text = Str(1)
                    ListView1.Items.Item(I).SubItems.Add(2).Text = Str(2)
                    ListView1.Items.Item(I).SubItems.Add(3).Text = Str(3)
                    ListView1.Items.Item(I).SubItems.Add(4).Text = Str(4)
                    ListView1.Items.Item(I).SubItems.Add(5).Text = Str(5)
                    ListView1.Items.Item(I).SubItems.Add(6).Text = Str(6)
                    ListView1.Items.Item(I).SubItems.Add(7).Text = Str(7)
                    ListView1.Items.Item(I).SubItems.Add(8).Text = Str(8)
                    ListView1.Items.Item(I).SubItems.Add(9).Text = Str(9)
                    ListView1.Items.Item(I).SubItems.Add(10).Text = Str(10)
                    I = I + 1
                    ' Updated for each row, so after the loop it shows the final count.
                    StatusBar1.Text = ListView1.Items.Count & " leaders"
                End While
            Catch ex As Exception
                ' Any exception, from opening the file or from a short line, lands here. The user
                ' sees one message, the list is emptied, and the title and panel keep their
                ' previous state.
                MessageBox.Show("An error occurred while reading the selected file", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' inObj is still Nothing when the StreamReader constructor itself failed, hence
                ' the check before closing.
                If Not inObj Is Nothing Then inObj.Close()
                ListView1.Items.Clear()
                StatusBar1.Text = ""
                Exit Sub
            End Try
            inObj.Close()
            Panel1.Enabled = True
            ToolBar1.Buttons(1).Enabled = True
            ' Buttons(4) is enabled by ListView1_SelectedIndexChanged only while a row is
            ' selected, and right after a load none is.
            ToolBar1.Buttons(4).Enabled = False
            Me.Text = "HOI Leader Editor" & " - " & System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            Dim ch As ColumnHeader
            For Each ch In ListView1.Columns
                ' A width of -2 asks the list to auto-size each column.
                ch.Width = -2
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes one header line from the column captions, then one line for each row with Name and
    ''' columns 1 to 10, in the order shown. A header-click sort therefore changes the file's row
    ''' order. Every field, the last included, is followed by ';'.
    ''' </summary>
    Sub SaveFile()
        SaveFileDialog1.Filter = "Leader files (*.csv)|*.csv"
        SaveFileDialog1.FilterIndex = 1
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim OutObj As StreamWriter
            Dim I As Integer
            Dim L As Integer
            OutObj = New StreamWriter(SaveFileDialog1.FileName)

            Dim ch As ColumnHeader
            For Each ch In ListView1.Columns
                ' OpenFile recognises this header line only by "name" appearing, in any case, in
                ' its first field, so the first column caption needs to contain that word for the
                ' line to be skipped on reload.
                OutObj.Write(ch.Text + ";")
            Next
            OutObj.Write(vbCrLf)


            For I = 0 To ListView1.Items.Count - 1
                OutObj.Write(ListView1.Items.Item(I).Text + ";")
                For L = 1 To 10
                    ' Assumes at least ten subitems for each row; OpenFile, AddLeader and
                    ' CopyLeader each create exactly ten.
                    OutObj.Write(ListView1.Items.Item(I).SubItems.Item(L).Text + ";")
                Next
                OutObj.Write(vbCrLf)
            Next
            OutObj.Close()
            Me.Text = "HOI Leader Editor" & " - " & System.IO.Path.GetFileName(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Appends a row with placeholder values: ID 111, country XXX, zeros for rank, traits, skill,
    ''' experience, loyalty and type, picture Unknown, and x in column 10. Type 0 makes it a land
    ''' leader with no traits. The new row is not selected, so the editor keeps showing what it
    ''' showed before.
    ''' </summary>
    Sub AddLeader()
        ListView1.Items.Add("Unnamed Leader")
        Dim I As Integer = ListView1.Items.Count - 1
        StatusBar1.Text = ListView1.Items.Count & " leaders"
        ListView1.Items.Item(I).SubItems.Add(1).Text = "111"
        ListView1.Items.Item(I).SubItems.Add(2).Text = "XXX"
        ListView1.Items.Item(I).SubItems.Add(3).Text = "0"
        ListView1.Items.Item(I).SubItems.Add(4).Text = "0"
        ListView1.Items.Item(I).SubItems.Add(5).Text = "0"
        ListView1.Items.Item(I).SubItems.Add(6).Text = "0"
        ListView1.Items.Item(I).SubItems.Add(7).Text = "0"
        ListView1.Items.Item(I).SubItems.Add(8).Text = "0"
        ListView1.Items.Item(I).SubItems.Add(9).Text = "Unknown"
        ListView1.Items.Item(I).SubItems.Add(10).Text = "x"
        Panel1.Enabled = True
    End Sub

    Sub CopyLeader()
        ' The copy is a new item with the source's Name and columns 1 to 10, so it has the same
        ' ID as its source. The copy is inserted directly below the source.
        Dim lvi As New ListViewItem(ListView1.SelectedItems.Item(0).Text)
        For C As Integer = 1 To 10
            lvi.SubItems.Add(ListView1.SelectedItems.Item(0).SubItems(C).Text)
        Next
        ' Index + 1 puts the copy right after the source, and Insert shifts every later row down
        ' by one.
        Dim N As Integer = ListView1.SelectedItems.Item(0).Index + 1
        ListView1.Items.Insert(N, lvi)
        Panel1.Enabled = True
    End Sub

    Sub RemoveLeader()
        ' After removal nothing is selected, so Del and the Delete and Edit menus are disabled.
        ' Once the list is empty, the editor panel and the menus that need a leader are turned off.
        ListView1.SelectedItems(0).Remove()
        ToolBar1.Buttons(4).Enabled = False
        MenuItem11.Enabled = False
        MenuItem9.Enabled = False
        MenuItem16.Enabled = False
        LeaderBGImage.Visible = True
        StatusBar1.Text = ListView1.Items.Count & " leaders"
        If ListView1.Items.Count = 0 Then
            Panel1.Enabled = False
            MenuItem16.Enabled = False
            MenuItem9.Enabled = False
            MenuItem11.Enabled = False
            LeaderBGImage.Visible = False
            LeaderPicture.Visible = False
            MenuItem18.Enabled = False
            MenuItem22.Enabled = False
            StatusBar1.Text = ""
        End If
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        RemoveLeader()
    End Sub

    '####################################################
    '##################### Events #######################
    '####################################################
    Private Sub txtBoxId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxId.TextChanged
        ' Each TextChanged handler in this group copies one box into one column of the selected
        ' row. With nothing selected, as during EmptyControls, the edit goes nowhere.
        If ListView1.SelectedItems.Count > 0 Then
            ' Items(SelectedItems(0).Index) is the selected item itself, reached through its
            ' index.
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(1).Text = txtBoxId.Text
        End If
    End Sub

    Private Sub txtBoxCountry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxCountry.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(2).Text = txtBoxCountry.Text
        End If
    End Sub

    Private Sub txtBoxType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxType.TextChanged
        ' Only column 8 changes here. The trait list keeps the old type's items until the row is
        ' loaded again, and column 4 is not recomputed.
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(8).Text = txtBoxType.Text
        End If
    End Sub

    Private Sub txtBoxExperience_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxExperience.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(6).Text = txtBoxExperience.Text
        End If
    End Sub

    Private Sub txtBoxLoyalty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxLoyalty.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(7).Text = txtBoxLoyalty.Text
        End If
    End Sub

    Private Sub txtBoxSkill_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxSkill.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(5).Text = txtBoxSkill.Text
        End If
    End Sub

    Private Sub txtBoxPicture_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxPicture.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(9).Text = txtBoxPicture.Text
        End If
    End Sub

    Private Sub ListView1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.LostFocus
        ' Buttons(4) is turned off whenever the list loses focus and is turned back on only by a
        ' later selection change.
        ToolBar1.Buttons(4).Enabled = False
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        OpenFile()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        SaveFile()
    End Sub

    Private Sub txtboxRank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtboxRank.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(3).Text = txtboxRank.Text
        End If
    End Sub

    Private Sub txtBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxName.TextChanged
        If ListView1.SelectedItems.Count > 0 Then
            ' Column 0 is the item's own Text, not a subitem.
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).Text = txtBoxName.Text
        End If
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RemoveLeader()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        AddLeader()
    End Sub

    ''' <summary>
    ''' KeyDown fires before the key's character reaches the box, so this copies the text as it was.
    ''' The TextChanged handler then copies the new text.
    ''' </summary>
    Private Sub txtBoxId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBoxId.KeyDown
        If ListView1.SelectedItems.Count > 0 Then
            ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(1).Text = txtBoxId.Text
        End If
    End Sub

    ''' <summary>
    ''' Only toggles commands and picture visibility; filling the boxes is done by ListView1_Click.
    ''' Clicking a different row can pass through an empty selection first, which runs EmptyControls
    ''' before ListView1_Click refills the editor.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            ToolBar1.Buttons(4).Enabled = True
            MenuItem11.Enabled = True
            MenuItem9.Enabled = True
            MenuItem16.Enabled = True
            LeaderBGImage.Visible = True
            LeaderPicture.Visible = True
        Else
            ToolBar1.Buttons(4).Enabled = False
            MenuItem11.Enabled = False
            MenuItem9.Enabled = False
            MenuItem16.Enabled = False
            LeaderBGImage.Visible = False
            LeaderPicture.Visible = False
            EmptyControls()

        End If

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim frm As New Form2
        ' Each call creates and shows a new modeless Form2, so repeated use opens several windows.
        frm.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Until a file is opened or saved, the title shows Unnamed.csv. OpenFile and SaveFile
        ' replace it with the chosen file's name.
        Me.Text = "HOI Leader Editor" & " - " & "Unnamed.csv"
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        OpenFile()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        SaveFile()
    End Sub

    ''' <summary>
    ''' Renumbers IDs consecutively from the first row's ID, in the current display order. Example:
    ''' with a first ID of 200 and three rows, column 1 becomes 200, 201 and 202. CInt requires that
    ''' first ID to be an integer.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        If ListView1.Items.Count > 0 Then
            Dim i As Integer
            Dim Num As Integer
            Num = CInt(ListView1.Items(0).SubItems(1).Text)
            i = 0
            Dim lvi As ListViewItem
            For Each lvi In ListView1.Items
                ' The integer sum is converted to text on assignment.
                lvi.SubItems(1).Text = Num + i
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the first row's country into column 2 of every row, the first one included.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        If ListView1.Items.Count > 0 Then
            Dim country As String
            country = ListView1.Items(0).SubItems(2).Text
            Dim lvi As ListViewItem
            For Each lvi In ListView1.Items
                lvi.SubItems(2).Text = country
            Next
        End If
    End Sub

    ''' <summary>
    ''' Asks on every close, since nothing tracks whether the list changed since the last save.
    ''' Answering No cancels the close.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim ds As DialogResult
        ds = MessageBox.Show("This will exit your application. All unsaved changes will be lost." & vbCrLf & vbCrLf & "Do you wish to continue?", "HOI Leader Editor", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ds = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the traits sum from the check marks and stores it in column 4 of the selected row,
    ''' using the same item-to-bit table as SetChkListBoxTraits. Example: a navy leader with items 0
    ''' and 3 checked gets 1024 + 8192 = 9216.
    ''' </summary>
    Private Sub ChkListBoxTrait_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkListBoxTrait.SelectedIndexChanged

        ' Parsed before the selection check, so txtBoxType must hold an integer whenever this
        ' runs.
        Dim leaderType As Integer = CInt(txtBoxType.Text)
        Dim sum As Integer
        If ListView1.SelectedItems.Count > 0 Then

            Select Case leaderType
                Case 0 'land leader 
                    ListView1.Items(ListView1.SelectedItems.Item(0).Index).SubItems(3).Text = txtboxRank.Text
                    If ChkListBoxTrait.GetItemCheckState(0) = CheckState.Checked Then sum = sum + 1
                    If ChkListBoxTrait.GetItemCheckState(1) = CheckState.Checked Then sum = sum + 2
                    If ChkListBoxTrait.GetItemCheckState(2) = CheckState.Checked Then sum = sum + 4
                    If ChkListBoxTrait.GetItemCheckState(3) = CheckState.Checked Then sum = sum + 8
                    If ChkListBoxTrait.GetItemCheckState(4) = CheckState.Checked Then sum = sum + 16
                    If ChkListBoxTrait.GetItemCheckState(5) = CheckState.Checked Then sum = sum + 32
                    If ChkListBoxTrait.GetItemCheckState(6) = CheckState.Checked Then sum = sum + 64
                    If ChkListBoxTrait.GetItemCheckState(7) = CheckState.Checked Then sum = sum + 128
                    If ChkListBoxTrait.GetItemCheckState(8) = CheckState.Checked Then sum = sum + 256
                    If ChkListBoxTrait.GetItemCheckState(9) = CheckState.Checked Then sum = sum + 512

                Case 1 'navy leader

                    If ChkListBoxTrait.GetItemCheckState(0) = CheckState.Checked Then sum = sum + 1024
                    If ChkListBoxTrait.GetItemCheckState(1) = CheckState.Checked Then sum = sum + 2048
                    If ChkListBoxTrait.GetItemCheckState(2) = CheckState.Checked Then sum = sum + 4096
                    If ChkListBoxTrait.GetItemCheckState(3) = CheckState.Checked Then sum = sum + 8192

                Case 2 'Airforce leader
                    If ChkListBoxTrait.GetItemCheckState(0) = CheckState.Checked Then sum = sum + 4096
                    If ChkListBoxTrait.GetItemCheckState(1) = CheckState.Checked Then sum = sum + 8192
                    If ChkListBoxTrait.GetItemCheckState(2) = CheckState.Checked Then sum = sum + 16384
                    If ChkListBoxTrait.GetItemCheckState(3) = CheckState.Checked Then sum = sum + 32768
                    If ChkListBoxTrait.GetItemCheckState(4) = CheckState.Checked Then sum = sum + 65536
                    If ChkListBoxTrait.GetItemCheckState(5) = CheckState.Checked Then sum = sum + 131072

            End Select
            ' A type outside 0 to 2 matches no case, so sum keeps its default and 0 is stored.
            ListView1.SelectedItems.Item(0).SubItems(4).Text = CStr(sum)
        End If

    End Sub

    ' Space toggles the selected trait without a selection change, so the sum is rebuilt here too.
    Private Sub ChkListBoxTrait_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkListBoxTrait.KeyUp
        If e.KeyCode = Keys.Space AndAlso ChkListBoxTrait.SelectedIndex >= 0 Then ChkListBoxTrait_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Lets the user pick a portrait bitmap and stores its file name, without extension, as the
    ''' Picture column of the selected row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If ListView1.SelectedItems.Count > 0 Then

            OpenFileDialog1.Filter = "Bmp files (*.bmp)|*.bmp"
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.FileName = ""
            ' The dialog starts in the folder stored under Path3, the same folder the portrait is
            ' later loaded from.
            OpenFileDialog1.InitialDirectory = ReadFromRegistry("Path3")

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim Str As String = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                ' Drops the last four characters, the .bmp extension: "portrait.bmp" becomes
                ' "portrait".
                Str = Strings.Left(Str, Str.Length - 4)
                ' Setting the box fires txtBoxPicture_TextChanged, which writes the name into
                ' column 9 of the selected row.
                txtBoxPicture.Text = Str
                ' The image is looked up in the Path3 folder, not where the file was picked. A
                ' bitmap chosen from another folder sets the name but shows no picture.
                If System.IO.File.Exists(ReadFromRegistry("Path3") & Path.DirectorySeparatorChar & txtBoxPicture.Text & ".bmp") = True Then
                    LeaderPicture.Image = Image.FromFile(ReadFromRegistry("Path3") & Path.DirectorySeparatorChar & txtBoxPicture.Text & ".bmp")
                End If
            End If
        End If
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        AddLeader()
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        MoveItemUp()
    End Sub

    Private Sub MenuMoveDownItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMoveDownItem.Click
        MoveItemDown()
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        ' F11 and F12 move the selected row up or down by one place.
        If e.KeyCode = Keys.F11 Then MoveItemUp()
        If e.KeyCode = Keys.F12 Then MoveItemDown()
    End Sub

    Sub MoveItemUp()
        ' Moves the selected row one place up by removing it and inserting it at its old index
        ' minus one. Index 0 is refused. Example: the row at index 3 is removed and reinserted at
        ' 2.
        If ListView1.SelectedItems.Count > 0 AndAlso ListView1.SelectedItems(0).Index > 0 Then
            Dim Lvi As ListViewItem = ListView1.SelectedItems(0)
            Dim N As Integer = ListView1.SelectedItems(0).Index - 1
            ' The code after Insert relies on the moved item still being the selected one.
            ListView1.SelectedItems(0).Remove()
            ListView1.Items.Insert(N, Lvi)
            ' The boxes are refilled from the moved item in the same order as ListView1_Click,
            ' type before the trait list. The pictures are not reloaded here.
            txtBoxName.Text = ListView1.SelectedItems.Item(0).Text
            txtBoxId.Text = ListView1.SelectedItems.Item(0).SubItems(1).Text
            txtBoxCountry.Text = ListView1.SelectedItems.Item(0).SubItems(2).Text
            txtboxRank.Text = ListView1.SelectedItems.Item(0).SubItems(3).Text
            txtBoxType.Text = ListView1.SelectedItems.Item(0).SubItems(8).Text
            FillChkListBoxTrait()
            SetChkListBoxTraits()
            txtBoxExperience.Text = ListView1.SelectedItems.Item(0).SubItems(6).Text
            txtBoxLoyalty.Text = ListView1.SelectedItems.Item(0).SubItems(7).Text
            txtBoxSkill.Text = ListView1.SelectedItems.Item(0).SubItems(5).Text
            txtBoxPicture.Text = ListView1.SelectedItems.Item(0).SubItems(9).Text
        End If
    End Sub

    Sub MoveItemDown()
        ' The last row cannot move down: with five rows, index 4 fails the test. For index 2 the
        ' row is removed, leaving four, and reinserted at 3.
        If ListView1.SelectedItems.Count > 0 AndAlso ListView1.Items.Count - 1 > ListView1.SelectedItems(0).Index Then
            Dim Lvi As ListViewItem = ListView1.SelectedItems(0)
            Dim N As Integer = ListView1.SelectedItems(0).Index + 1
            ListView1.SelectedItems(0).Remove()
            ListView1.Items.Insert(N, Lvi)

            ' Same refill as in MoveItemUp, with type set before the trait list is rebuilt and
            ' decoded.
            txtBoxName.Text = ListView1.SelectedItems.Item(0).Text
            txtBoxId.Text = ListView1.SelectedItems.Item(0).SubItems(1).Text
            txtBoxCountry.Text = ListView1.SelectedItems.Item(0).SubItems(2).Text
            txtboxRank.Text = ListView1.SelectedItems.Item(0).SubItems(3).Text
            txtBoxType.Text = ListView1.SelectedItems.Item(0).SubItems(8).Text
            FillChkListBoxTrait()
            SetChkListBoxTraits()
            txtBoxExperience.Text = ListView1.SelectedItems.Item(0).SubItems(6).Text
            txtBoxLoyalty.Text = ListView1.SelectedItems.Item(0).SubItems(7).Text
            txtBoxSkill.Text = ListView1.SelectedItems.Item(0).SubItems(5).Text
            txtBoxPicture.Text = ListView1.SelectedItems.Item(0).SubItems(9).Text
        End If
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        ' CopyLeader reads SelectedItems(0), hence the check here.
        If ListView1.SelectedItems.Count > 0 Then
            CopyLeader()
        End If
    End Sub

    Private Sub MenuItem9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        RemoveLeader()
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim Frm As New FrmOptions()
        ' Each call creates and shows a new modeless FrmOptions window.
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Returns the named value under HKCU\Software\HoiLeaderEditor, or Nothing when the key is
    ''' missing. Callers use "Path2" as the folder for opening lists and "Path3" for portraits.
    ''' Value names must match the case FrmOptions writes them in.
    ''' </summary>
    Public Function ReadFromRegistry(ByVal key As String)
        ' The function has no declared return type, so it returns Object. That is the stored
        ' value, or Nothing when the named value is absent, since GetValue returns Nothing for a
        ' missing name.
        Try
            Dim reg As RegistryKey
            Dim subKey As RegistryKey
            reg = Registry.CurrentUser
            subKey = reg.OpenSubKey("Software\HoiLeaderEditor")
            If Not subKey Is Nothing Then
                ReadFromRegistry = subKey.GetValue(key)
                subKey.Close()
            End If
            Exit Function
        Catch ex As Exception
            ' After the message the function falls through and returns Nothing, the same as when
            ' the key is missing.
            MessageBox.Show("An error occured while trying to read preselected path from the registry.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Header clicks change only the sorter's column and order. The resulting row order is what
    ''' SaveFile writes and what MenuItem17 numbers by.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Determine if clicked column is already the column that is being sorted. 
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column. 
            If lvwColumnSorter.Order = SortOrder.Ascending Then
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        ListView1.Sort()
    End Sub

    Public ClipBoardData As ListViewItem

End Class
