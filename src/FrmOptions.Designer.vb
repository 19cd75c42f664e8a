Partial Public Class FrmOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TxtBoxLeaderDir As System.Windows.Forms.TextBox
    Friend WithEvents TxtBoxPictureDir As System.Windows.Forms.TextBox
    Friend WithEvents TxtBoxMainDir As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ChkBoxLeaderPic As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLeaderTypePic As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmOptions))
        Me.TxtBoxLeaderDir = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TxtBoxPictureDir = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TxtBoxMainDir = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ChkBoxLeaderPic = New System.Windows.Forms.CheckBox()
        Me.ChkBoxLeaderTypePic = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'TxtBoxLeaderDir
        '
        Me.TxtBoxLeaderDir.Location = New System.Drawing.Point(16, 96)
        Me.TxtBoxLeaderDir.Name = "TxtBoxLeaderDir"
        Me.TxtBoxLeaderDir.Size = New System.Drawing.Size(296, 20)
        Me.TxtBoxLeaderDir.TabIndex = 1
        Me.TxtBoxLeaderDir.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(320, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 20)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "..."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 16)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Hearts Of Iron Leader Directory"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(208, 224)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(64, 24)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "Cancel"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(280, 224)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(64, 24)
        Me.BtnOk.TabIndex = 5
        Me.BtnOk.Text = "Ok"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(207, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Hearts Of Iron Leader Picture Directory"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(320, 152)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 20)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "..."
        '
        'TxtBoxPictureDir
        '
        Me.TxtBoxPictureDir.Location = New System.Drawing.Point(16, 152)
        Me.TxtBoxPictureDir.Name = "TxtBoxPictureDir"
        Me.TxtBoxPictureDir.Size = New System.Drawing.Size(296, 20)
        Me.TxtBoxPictureDir.TabIndex = 3
        Me.TxtBoxPictureDir.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 16)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Hearts Of Iron Main Directory"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(321, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 20)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "..."
        '
        'TxtBoxMainDir
        '
        Me.TxtBoxMainDir.Location = New System.Drawing.Point(17, 40)
        Me.TxtBoxMainDir.Name = "TxtBoxMainDir"
        Me.TxtBoxMainDir.Size = New System.Drawing.Size(296, 20)
        Me.TxtBoxMainDir.TabIndex = 0
        Me.TxtBoxMainDir.Text = ""
        '
        'ChkBoxLeaderPic
        '
        Me.ChkBoxLeaderPic.Checked = True
        Me.ChkBoxLeaderPic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxLeaderPic.Enabled = False
        Me.ChkBoxLeaderPic.Location = New System.Drawing.Point(16, 192)
        Me.ChkBoxLeaderPic.Name = "ChkBoxLeaderPic"
        Me.ChkBoxLeaderPic.Size = New System.Drawing.Size(184, 24)
        Me.ChkBoxLeaderPic.TabIndex = 43
        Me.ChkBoxLeaderPic.Text = "Use Leader Picture"
        '
        'ChkBoxLeaderTypePic
        '
        Me.ChkBoxLeaderTypePic.Checked = True
        Me.ChkBoxLeaderTypePic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxLeaderTypePic.Enabled = False
        Me.ChkBoxLeaderTypePic.Location = New System.Drawing.Point(16, 224)
        Me.ChkBoxLeaderTypePic.Name = "ChkBoxLeaderTypePic"
        Me.ChkBoxLeaderTypePic.Size = New System.Drawing.Size(168, 24)
        Me.ChkBoxLeaderTypePic.TabIndex = 44
        Me.ChkBoxLeaderTypePic.Text = "Use Leader Type Picture"
        '
        'FrmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 264)
        Me.Controls.Add(Me.ChkBoxLeaderTypePic)
        Me.Controls.Add(Me.ChkBoxLeaderPic)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TxtBoxMainDir)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TxtBoxPictureDir)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtBoxLeaderDir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
