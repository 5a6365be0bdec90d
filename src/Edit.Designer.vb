<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Edit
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.txt_Title = New System.Windows.Forms.TextBox()
        Me.lbl_Cmd = New System.Windows.Forms.Label()
        Me.txt_Cmd = New System.Windows.Forms.TextBox()
        Me.lbl_Skin = New System.Windows.Forms.Label()
        Me.cmb_Skin = New System.Windows.Forms.ComboBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Location = New System.Drawing.Point(12, 15)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Text = "Title"
        '
        'txt_Title
        '
        Me.txt_Title.Location = New System.Drawing.Point(80, 12)
        Me.txt_Title.Name = "txt_Title"
        Me.txt_Title.Size = New System.Drawing.Size(250, 19)
        Me.txt_Title.TabIndex = 0
        '
        'lbl_Cmd
        '
        Me.lbl_Cmd.AutoSize = True
        Me.lbl_Cmd.Location = New System.Drawing.Point(12, 44)
        Me.lbl_Cmd.Name = "lbl_Cmd"
        Me.lbl_Cmd.Text = "Command"
        '
        'txt_Cmd
        '
        Me.txt_Cmd.Location = New System.Drawing.Point(80, 41)
        Me.txt_Cmd.Name = "txt_Cmd"
        Me.txt_Cmd.Size = New System.Drawing.Size(250, 19)
        Me.txt_Cmd.TabIndex = 1
        '
        'lbl_Skin
        '
        Me.lbl_Skin.AutoSize = True
        Me.lbl_Skin.Location = New System.Drawing.Point(12, 73)
        Me.lbl_Skin.Name = "lbl_Skin"
        Me.lbl_Skin.Text = "Skin"
        '
        'cmb_Skin
        '
        Me.cmb_Skin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Skin.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cmb_Skin.Location = New System.Drawing.Point(80, 70)
        Me.cmb_Skin.Name = "cmb_Skin"
        Me.cmb_Skin.Size = New System.Drawing.Size(80, 20)
        Me.cmb_Skin.TabIndex = 2
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(174, 105)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.TabIndex = 3
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(255, 105)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Edit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(342, 140)
        Me.Controls.Add(Me.lbl_Title)
        Me.Controls.Add(Me.txt_Title)
        Me.Controls.Add(Me.lbl_Cmd)
        Me.Controls.Add(Me.txt_Cmd)
        Me.Controls.Add(Me.lbl_Skin)
        Me.Controls.Add(Me.cmb_Skin)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents txt_Title As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Cmd As System.Windows.Forms.Label
    Friend WithEvents txt_Cmd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Skin As System.Windows.Forms.Label
    Friend WithEvents cmb_Skin As System.Windows.Forms.ComboBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button

End Class
