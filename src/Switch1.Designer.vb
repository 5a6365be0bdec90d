<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Switch1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
      Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.AddLauncherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.NewLauncherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.MyDocumentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.MyPicturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.MyMusicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.MyVideosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.MyDownloadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ProgramFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ViewSwitchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.DeleteLauncherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
      Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.lbl_Title = New System.Windows.Forms.Label()
      Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
      Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
      Me.PicType4 = New System.Windows.Forms.PictureBox()
      Me.PictureBox2 = New System.Windows.Forms.PictureBox()
      Me.PicType3 = New System.Windows.Forms.PictureBox()
      Me.PicType2 = New System.Windows.Forms.PictureBox()
      Me.PicType1 = New System.Windows.Forms.PictureBox()
      Me.PicIcon = New System.Windows.Forms.PictureBox()
      Me.PicSlidSwitch = New System.Windows.Forms.PictureBox()
      Me.PictureBox1 = New System.Windows.Forms.PictureBox()
      Me.ContextMenuStrip1.SuspendLayout()
      CType(Me.PicType4, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PicType3, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PicType2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PicType1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PicIcon, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PicSlidSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'Timer1
      '
      Me.Timer1.Interval = 30
      '
      'ContextMenuStrip1
      '
      Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddLauncherToolStripMenuItem, Me.DeleteLauncherToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripSeparator1, Me.CancelToolStripMenuItem})
      Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
      Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 120)
      '
      'AddLauncherToolStripMenuItem
      '
      Me.AddLauncherToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewLauncherToolStripMenuItem, Me.MyDocumentsToolStripMenuItem, Me.MyPicturesToolStripMenuItem, Me.MyMusicToolStripMenuItem, Me.MyVideosToolStripMenuItem, Me.MyDownloadsToolStripMenuItem, Me.ProgramsToolStripMenuItem, Me.ProgramFilesToolStripMenuItem, Me.ViewSwitchToolStripMenuItem})
      Me.AddLauncherToolStripMenuItem.Name = "AddLauncherToolStripMenuItem"
      Me.AddLauncherToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
      Me.AddLauncherToolStripMenuItem.Text = "Add"
      '
      'NewLauncherToolStripMenuItem
      '
      Me.NewLauncherToolStripMenuItem.Name = "NewLauncherToolStripMenuItem"
      Me.NewLauncherToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.NewLauncherToolStripMenuItem.Text = "NewLauncher"
      '
      'MyDocumentsToolStripMenuItem
      '
      Me.MyDocumentsToolStripMenuItem.Name = "MyDocumentsToolStripMenuItem"
      Me.MyDocumentsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.MyDocumentsToolStripMenuItem.Text = "My Documents"
      '
      'MyPicturesToolStripMenuItem
      '
      Me.MyPicturesToolStripMenuItem.Name = "MyPicturesToolStripMenuItem"
      Me.MyPicturesToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.MyPicturesToolStripMenuItem.Text = "My Pictures"
      '
      'MyMusicToolStripMenuItem
      '
      Me.MyMusicToolStripMenuItem.Name = "MyMusicToolStripMenuItem"
      Me.MyMusicToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.MyMusicToolStripMenuItem.Text = "My Music"
      '
      'MyVideosToolStripMenuItem
      '
      Me.MyVideosToolStripMenuItem.Name = "MyVideosToolStripMenuItem"
      Me.MyVideosToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.MyVideosToolStripMenuItem.Text = "My Videos"
      '
      'MyDownloadsToolStripMenuItem
      '
      Me.MyDownloadsToolStripMenuItem.Name = "MyDownloadsToolStripMenuItem"
      Me.MyDownloadsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.MyDownloadsToolStripMenuItem.Text = "My Downloads"
      '
      'ProgramsToolStripMenuItem
      '
      Me.ProgramsToolStripMenuItem.Name = "ProgramsToolStripMenuItem"
      Me.ProgramsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.ProgramsToolStripMenuItem.Text = "Programs"
      '
      'ProgramFilesToolStripMenuItem
      '
      Me.ProgramFilesToolStripMenuItem.Name = "ProgramFilesToolStripMenuItem"
      Me.ProgramFilesToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.ProgramFilesToolStripMenuItem.Text = "ProgramFiles"
      '
      'ViewSwitchToolStripMenuItem
      '
      Me.ViewSwitchToolStripMenuItem.Name = "ViewSwitchToolStripMenuItem"
      Me.ViewSwitchToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
      Me.ViewSwitchToolStripMenuItem.Text = "ViewSwitch"
      '
      'DeleteLauncherToolStripMenuItem
      '
      Me.DeleteLauncherToolStripMenuItem.Name = "DeleteLauncherToolStripMenuItem"
      Me.DeleteLauncherToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
      Me.DeleteLauncherToolStripMenuItem.Text = "Delete"
      '
      'EditToolStripMenuItem
      '
      Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
      Me.EditToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
      Me.EditToolStripMenuItem.Text = "Edit"
      '
      'ToolStripSeparator1
      '
      Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
      Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
      '
      'CancelToolStripMenuItem
      '
      Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
      Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
      Me.CancelToolStripMenuItem.Text = "Cancel"
      '
      'lbl_Title
      '
      Me.lbl_Title.AllowDrop = True
      Me.lbl_Title.BackColor = System.Drawing.Color.Transparent
      Me.lbl_Title.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
      Me.lbl_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lbl_Title.Location = New System.Drawing.Point(51, 9)
      Me.lbl_Title.Name = "lbl_Title"
      Me.lbl_Title.Size = New System.Drawing.Size(33, 12)
      Me.lbl_Title.TabIndex = 6
      Me.lbl_Title.Text = "Title"
      Me.lbl_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Timer2
      '
      Me.Timer2.Enabled = True
      Me.Timer2.Interval = 800
      '
      'PicType4
      '
      Me.PicType4.Image = My.Resources.Resources.スライド１中Ｒ
      Me.PicType4.Location = New System.Drawing.Point(182, 115)
      Me.PicType4.Name = "PicType4"
      Me.PicType4.Size = New System.Drawing.Size(100, 41)
      Me.PicType4.TabIndex = 11
      Me.PicType4.TabStop = False
      Me.PicType4.Visible = False
      '
      'PictureBox2
      '
      Me.PictureBox2.Image = My.Resources.Resources.IconView2
      Me.PictureBox2.Location = New System.Drawing.Point(35, 115)
      Me.PictureBox2.Name = "PictureBox2"
      Me.PictureBox2.Size = New System.Drawing.Size(77, 50)
      Me.PictureBox2.TabIndex = 12
      Me.PictureBox2.TabStop = False
      '
      'PicType3
      '
      Me.PicType3.Image = My.Resources.Resources.スライド１中Ｇ
      Me.PicType3.Location = New System.Drawing.Point(128, 115)
      Me.PicType3.Name = "PicType3"
      Me.PicType3.Size = New System.Drawing.Size(100, 41)
      Me.PicType3.TabIndex = 10
      Me.PicType3.TabStop = False
      Me.PicType3.Visible = False
      '
      'PicType2
      '
      Me.PicType2.Image = My.Resources.Resources.スライド１中Ｂ
      Me.PicType2.Location = New System.Drawing.Point(76, 115)
      Me.PicType2.Name = "PicType2"
      Me.PicType2.Size = New System.Drawing.Size(100, 41)
      Me.PicType2.TabIndex = 9
      Me.PicType2.TabStop = False
      Me.PicType2.Visible = False
      '
      'PicType1
      '
      Me.PicType1.Image = My.Resources.Resources.スライド１中
      Me.PicType1.Location = New System.Drawing.Point(12, 115)
      Me.PicType1.Name = "PicType1"
      Me.PicType1.Size = New System.Drawing.Size(100, 41)
      Me.PicType1.TabIndex = 8
      Me.PicType1.TabStop = False
      Me.PicType1.Visible = False
      '
      'PicIcon
      '
      Me.PicIcon.BackColor = System.Drawing.Color.Transparent
      Me.PicIcon.Enabled = False
      Me.PicIcon.Location = New System.Drawing.Point(0, 0)
      Me.PicIcon.Name = "PicIcon"
      Me.PicIcon.Padding = New System.Windows.Forms.Padding(6)
      Me.PicIcon.Size = New System.Drawing.Size(45, 31)
      Me.PicIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
      Me.PicIcon.TabIndex = 7
      Me.PicIcon.TabStop = False
      '
      'PicSlidSwitch
      '
      Me.PicSlidSwitch.BackColor = System.Drawing.Color.White
      Me.PicSlidSwitch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.PicSlidSwitch.Image = My.Resources.Resources.スライド１中
      Me.PicSlidSwitch.Location = New System.Drawing.Point(12, 37)
      Me.PicSlidSwitch.Name = "PicSlidSwitch"
      Me.PicSlidSwitch.Size = New System.Drawing.Size(360, 72)
      Me.PicSlidSwitch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
      Me.PicSlidSwitch.TabIndex = 3
      Me.PicSlidSwitch.TabStop = False
      Me.PicSlidSwitch.Visible = False
      '
      'PictureBox1
      '
      Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
      Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.PictureBox1.Location = New System.Drawing.Point(0, -1)
      Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
      Me.PictureBox1.Name = "PictureBox1"
      Me.PictureBox1.Size = New System.Drawing.Size(121, 32)
      Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
      Me.PictureBox1.TabIndex = 0
      Me.PictureBox1.TabStop = False
      '
      'Switch1
      '
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
      Me.BackColor = System.Drawing.Color.Black
      Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.ClientSize = New System.Drawing.Size(240, 168)
      Me.Controls.Add(Me.PicType4)
      Me.Controls.Add(Me.PictureBox2)
      Me.Controls.Add(Me.PicType3)
      Me.Controls.Add(Me.PicType2)
      Me.Controls.Add(Me.PicType1)
      Me.Controls.Add(Me.PicIcon)
      Me.Controls.Add(Me.PicSlidSwitch)
      Me.Controls.Add(Me.lbl_Title)
      Me.Controls.Add(Me.PictureBox1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
      Me.Name = "Switch1"
      Me.ShowIcon = False
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
      Me.Text = "SlidLauncherTouch Free"
      Me.TopMost = True
      Me.TransparencyKey = System.Drawing.Color.Black
      Me.ContextMenuStrip1.ResumeLayout(False)
      CType(Me.PicType4, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PicType3, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PicType2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PicType1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PicIcon, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PicSlidSwitch, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub

   Friend WithEvents Timer1 As System.Windows.Forms.Timer
   Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
   Friend WithEvents PicSlidSwitch As System.Windows.Forms.PictureBox
   Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
   Friend WithEvents AddLauncherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents DeleteLauncherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents lbl_Title As System.Windows.Forms.Label
   Friend WithEvents NewLauncherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents MyDocumentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents MyPicturesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents MyMusicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents MyVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents MyDownloadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents PicIcon As System.Windows.Forms.PictureBox
   Friend WithEvents ProgramFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents Timer2 As System.Windows.Forms.Timer
   Friend WithEvents PicType1 As System.Windows.Forms.PictureBox
   Friend WithEvents PicType2 As System.Windows.Forms.PictureBox
   Friend WithEvents PicType3 As System.Windows.Forms.PictureBox
   Friend WithEvents Timer3 As System.Windows.Forms.Timer
   Friend WithEvents PicType4 As System.Windows.Forms.PictureBox
   Friend WithEvents ViewSwitchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
