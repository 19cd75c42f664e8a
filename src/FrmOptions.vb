Imports Microsoft.Win32
Partial Public Class FrmOptions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Closes without writing anything, so any edits made since the form opened are discarded.
        Me.Close()  'ends the options form
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Values are written one at a time. A failed write shows its own message, and the
        ' remaining values are still written.
        WriteToRegistry("Path1", Me.TxtBoxMainDir.Text) 'write the main path to the registry
        WriteToRegistry("Path2", Me.TxtBoxLeaderDir.Text)   'write the leader path to the registry
        WriteToRegistry("Path3", Me.TxtBoxPictureDir.Text)  'write the picture path to the registry
        ' Flags are stored as the strings "1" and "0", which is the form the load handler compares
        ' against.
        If Me.ChkBoxLeaderPic.Checked Then
            WriteToRegistry("UseLeaderPic", "1")
        Else
            WriteToRegistry("UseLeaderPic", "0")
        End If
        If Me.ChkBoxLeaderTypePic.Checked Then
            WriteToRegistry("UseLeaderTypePic", "1")
        Else
            WriteToRegistry("UseLeaderTypePic", "0")
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns Nothing when the key or the value is missing, or after an error message has been
    ''' shown.
    ''' </summary>
    Public Function ReadFromRegistry(ByVal key As String)
        Try
            Dim BaseKey As RegistryKey = Registry.CurrentUser   'select the current users softkey from within the registry 
            Dim ApplicationKey As RegistryKey = BaseKey.OpenSubKey("Software\HoiLeaderEditor")  'open the key, under software\HoiLeaderEditor
            If Not ApplicationKey Is Nothing Then   'check if the key exists
                ReadFromRegistry = ApplicationKey.GetValue(key) 'if it does, return the value from the key (path1: for the main directory)
                ApplicationKey.Close()
            End If
        Catch ex As Exception   'error message
            MessageBox.Show("An error occured while trying to read preselected path from the registry.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function    'end readfromregistry

    Public Function WriteToRegistry(ByVal key As String, ByVal value As String)
        Try
            Dim BaseKey As RegistryKey = Registry.CurrentUser   'select the current users softkey from within the registry 
            ' CreateSubKey opens the key if it already exists and creates it otherwise, so the
            ' first save also sets the key up.
            Dim ApplicationKey As RegistryKey = BaseKey.CreateSubKey("Software\HoiLeaderEditor")   'create a new key, under software\HoiLeaderEditor
            ApplicationKey.SetValue(key, value) 'write to the registry
            ApplicationKey.Close()
        Catch ex As Exception   'error message
            MessageBox.Show("An error occured while trying to write the selected path to the registry.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function    'end writetoregistry

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.FolderBrowserDialog1.SelectedPath = ReadFromRegistry("Path1")    'set the default path of the folderbrowserdialog1
        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then    'show the folder browser dialog
            Me.TxtBoxMainDir.Text = Me.FolderBrowserDialog1.SelectedPath    'set the main directory to the selected path
            ' Picking a main folder overwrites both derived boxes. For example, /games/hoi gives
            ' /games/hoi/db/leaders and /games/hoi/GFX/Interface/pics.
            Me.TxtBoxLeaderDir.Text = System.IO.Path.Combine(Me.TxtBoxMainDir.Text, "db", "leaders")    'set the leader directory text to the selected path + db/leaders
            Me.TxtBoxPictureDir.Text = System.IO.Path.Combine(Me.TxtBoxMainDir.Text, "GFX", "Interface", "pics")    'set the picture directory text,  to the selected path + GFX/Interface/pics
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.FolderBrowserDialog1.SelectedPath = ReadFromRegistry("Path2")    'start from the stored leader directory
        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Me.TxtBoxLeaderDir.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.FolderBrowserDialog1.SelectedPath = ReadFromRegistry("Path3")    'start from the stored picture directory
        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Me.TxtBoxPictureDir.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub FrmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Values are read under the names BtnOk_Click writes, in the same case. A missing value
        ' leaves the box empty.
        Me.TxtBoxMainDir.Text = ReadFromRegistry("Path1")   'read Path1 from the registry and show it in the textbox
        Me.TxtBoxLeaderDir.Text = ReadFromRegistry("Path2") 'read Path2 from the registry and show it in the textbox
        Me.TxtBoxPictureDir.Text = ReadFromRegistry("Path3")    'read Path3 from the registry and show it in the textbox
        ' Any stored value other than "1", including a missing one, leaves the box unchecked.
        If ReadFromRegistry("UseLeaderPic") = "1" Then
            Me.ChkBoxLeaderPic.Checked = True
        Else
            Me.ChkBoxLeaderPic.Checked = False
        End If

        If ReadFromRegistry("UseLeaderTypePic") = "1" Then
            Me.ChkBoxLeaderTypePic.Checked = True
        Else
            Me.ChkBoxLeaderTypePic.Checked = False
        End If

    End Sub

End Class
