''' <summary>
''' Shows one launcher as a small always-on-top tab docked to the right edge of the primary screen's
''' working area. Its record is CmdRec(Me.Tag), a comma list of title, command, landscape top,
''' portrait top and skin index. Dragging the tab's picture sideways opens it, and on release Timer1
''' slides it back; only a push to the right past its rest position runs the command or toggles the
''' other tabs' visibility. While fully open, the tab can be dragged vertically with snapping to
''' other tabs, and a right click shows the menu for editing, deleting and adding launchers. Timer3
''' keeps easing the form toward its stored top and spreads overlapping tabs, while Timer2 re-docks
''' it when the screen changes; positions are written back into CmdRec and saved through
''' SettingSave.
''' </summary>
Public Class Switch1
   ''' <summary>
   ''' Working-area size as "width/height" text, written by ViewStart and compared by Timer2 to
   ''' detect a resolution or orientation change.
   ''' </summary>
   Private ScreenSize As String = ""
   ''' <summary>
   ''' Drag state: "" when idle, "MOVE_H" during a sideways slide, "MOVE_V" during a vertical move.
   ''' Timer3 only repositions the form while it is "".
   ''' </summary>
   Private SlideMode As String = ""
   ''' <summary>
   ''' Top that Timer3 eases the form toward; a finished vertical drag also sets it.
   ''' </summary>
   Private TargetTop As Integer
   ''' <summary>
   ''' Pointer position inside PictureBox1 at MouseDown. The box and the form follow the pointer, so
   ''' each later event's offset from this point is the drag step.
   ''' </summary>
   Private msx, msy As Integer
   Private Fx, Fy As Integer
   ''' <summary>
   ''' Rest Left of PictureBox1 (its width minus its height), where only the square icon column is
   ''' visible; Left 0 means fully open.
   ''' </summary>
   Private SizeMin As Integer
   Private PositionMid As Integer

   Public SwitchMode As Integer
   Public SwitchValue As Integer
   Public SwitchTop As Integer
   Public SwitchLeft As Integer
   ''' <summary>
   ''' Count of non-empty records at which the add-launcher menu is disabled.
   ''' </summary>
   Const LimitCnt As Integer = 5

   '初期起動時の設定
   Private Sub Switch1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      SwitchMode = 0
      SwitchValue = 0
      ' SwitchMode was just set to 0, so case 0 always runs.
      Select Case SwitchMode
         Case 0
            '開始状態の設定
            Me.PictureBox1.Image = PicSlidSwitch.Image
            ' The form takes the picture's width. The label sits right of a square icon area whose
            ' side is PictureBox1.Height, and both are parented to the box so they slide with it.
            Me.Width = PictureBox1.Width
            Me.Height = PictureBox1.Height + 1
            Me.lbl_Title.Parent = Me.PictureBox1
            lbl_Title.Font = New Font(lbl_Title.Font.Name, 18.0!, FontStyle.Regular)
            Me.lbl_Title.Top = 0
            Me.lbl_Title.Left = PictureBox1.Height
            Me.lbl_Title.Height = PictureBox1.Height
            Me.lbl_Title.Width = PictureBox1.Width - lbl_Title.Left
            Me.PicIcon.Parent = Me.PictureBox1
            Me.PicIcon.Left = 0
            Me.PicIcon.Top = 0
            Me.PicIcon.Width = PictureBox1.Height
            Me.PicIcon.Height = PictureBox1.Height
            Me.PicIcon.Image = getIcon(Split(CmdRec(Me.Tag), ",")(1))
            Call ViewStart()
            ' Shifting the box right by its width minus its height leaves only its left square,
            ' the icon, inside the form. Example: width 121 and height 31 give SizeMin 90.
            SizeMin = PictureBox1.Width - PictureBox1.Height
            PictureBox1.Left = SizeMin
            PictureBox1.Top = 0

            '開始状態での描画
            Me.Refresh()
            ' The sleep and DoEvents let the initial state paint before ViewStart runs again.
            System.Threading.Thread.Sleep(100)
            My.Application.DoEvents()
      End Select
      ' Runs again after the shift so the dock position uses the final form size; Timer3 then
      ' starts easing the form.
      Call ViewStart()

      '位置監視タイマー開始
      Timer3.Enabled = True

   End Sub

   '画面の大きさに合わせた、タブ表示位置への移動
   Private Sub ViewStart()
      ' Records the size that Timer2 compares against. It then reads the stored top for the
      ' current orientation: field 2 when the area is wider than tall, field 3 otherwise, so a
      ' square area counts as portrait.
      Me.ScreenSize = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width.ToString & "/" & System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height.ToString
      Dim pos As Integer
      If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height Then
         pos = Split(CmdRec(Me.Tag), ",")(2)
      Else
         pos = Split(CmdRec(Me.Tag), ",")(3)
      End If
      Me.Top = pos
      ' Docks the form flush against the working area's right edge.
      Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width
      Me.TopMost = True
   End Sub


#Region "基本処理"
   Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
      Const WM_MOUSEACTIVATE As Integer = &H21
      Const MA_NOACTIVATE As Integer = 3
      ' Answering WM_MOUSEACTIVATE with MA_NOACTIVATE lets the tab be clicked and dragged without
      ' taking focus from the active window. The message is not passed on to the base handler.
      If m.Msg = WM_MOUSEACTIVATE Then
         m.Result = New System.IntPtr(MA_NOACTIVATE)
         Return
      End If
      MyBase.WndProc(m)
   End Sub
#End Region

#Region "スイッチ処理"
   '開閉処理
   Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
      Select Case SwitchMode
         Case 0
            Dim launch As Boolean = False
            ' Left at or below SizeMin means the tab was opened leftward. The step is Left + 1, so
            ' Left becomes 2 * Left + 1 until it is capped at SizeMin. Example: from 0 with
            ' SizeMin 90 it goes 1, 3, 7, 15, 31, 63, then 90.
            If PictureBox1.Left <= SizeMin Then
               If PictureBox1.Left + ((SizeMin) - ((SizeMin) - PictureBox1.Left) + 1) <= SizeMin Then
                  PictureBox1.Left = PictureBox1.Left + ((SizeMin) - ((SizeMin) - PictureBox1.Left) + 1)
               Else
                  PictureBox1.Left = SizeMin
               End If

               launch = False
            Else
               ' The step is Width - Left + 1, so the box moves to 2 * Left - Width - 1. With
               ' Width 121 and SizeMin 90, it goes 110, 98 and then stops at 90 instead of 74.
               ' Only a release beyond SizeMin sets launch, which starts the command.
               If PictureBox1.Left - ((Me.Width - SizeMin) - (PictureBox1.Left - SizeMin) + 1) > SizeMin Then
                  PictureBox1.Left = PictureBox1.Left - ((Me.Width - SizeMin) - (PictureBox1.Left - SizeMin) + 1)
               Else
                  PictureBox1.Left = SizeMin
               End If
               launch = True
            End If

            ' Once the box is at rest the animation stops. Then either the command runs, or, after
            ' a return from the left, the current Top is saved.
            If PictureBox1.Left = SizeMin Then
               PictureBox1.Left = SizeMin
               Timer1.Enabled = False
               SlideMode = ""

               If launch Then
                  Try
                     If Split(CmdRec(Me.Tag), ",")(1) <> "" Then
                        ' The special command ViewSwitch hides or shows every other Switch1 form
                        ' according to the shared ViewFlg, then flips ViewFlg and the icon. Any
                        ' other non-empty field 1 is started as a process.
                        If Split(CmdRec(Me.Tag), ",")(1) = "ViewSwitch" Then
                           For I As Integer = 0 To (My.Application.OpenForms.Count - 1)
                              If My.Application.OpenForms(I).Name = "Switch1" Then
                                 If My.Application.OpenForms(I).Tag <> Me.Tag Then
                                    If ViewFlg = True Then
                                       My.Application.OpenForms(I).Visible = False
                                    Else
                                       My.Application.OpenForms(I).Visible = True
                                    End If
                                 End If
                              End If
                           Next I
                           If ViewFlg = True Then
                              ViewFlg = False
                              PicIcon.Image = My.Resources.IconView2
                           Else
                              ViewFlg = True
                              PicIcon.Image = My.Resources.IconView
                           End If
                        Else
                           ' Field 1 is used as is for FileName; a failing start lands in the
                           ' Catch and is shown in a message box.
                           Dim p As New System.Diagnostics.Process()

                           ' 起動するファイルのパスを指定する
                           p.StartInfo.FileName = Split(CmdRec(Me.Tag), ",")(1)

                           ' アプリケーションを起動する
                           p.Start()
                           p.Dispose()
                        End If
                     End If
                  Catch ex As Exception
                     MsgBox("Error:" & ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
                  End Try
               Else
                  ' Appending four commas ensures indexes 0 to 4 exist even for a short record.
                  ' The top goes to field 2 in landscape or field 3 otherwise, and SettingSave
                  ' persists it.
                  Dim TmpCmdRec() As String = Split(CmdRec(Me.Tag) & ",,,,", ",")

                  If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
                     CmdRec(Me.Tag) = TmpCmdRec(0) & "," & TmpCmdRec(1) & "," & Me.Top.ToString & "," & TmpCmdRec(3) & "," & TmpCmdRec(4)
                  Else
                     CmdRec(Me.Tag) = TmpCmdRec(0) & "," & TmpCmdRec(1) & "," & TmpCmdRec(2) & "," & Me.Top.ToString & "," & TmpCmdRec(4)
                  End If
                  '位置を記録
                  SettingSave()
                  Me.Refresh()
               End If
            End If
            Me.Refresh()
      End Select
   End Sub

   '横スライドのマウスの押下（元からスルーで動く）
   Private Sub Ev_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
      ' Stores the starting point and clears SlideMode, so the next moves decide between a
      ' sideways and a vertical drag.
      If e.Button = Windows.Forms.MouseButtons.Left Then
         ' 左ドラッグする
         msx = e.X
         Fx = PictureBox1.Left
         ' 上下ドラッグする
         msy = e.Y
         Fy = PictureBox1.Top
         SlideMode = ""
         Me.TopMost = True
      End If
   End Sub

   '横スライドのマウスの移動（微妙に動かないとスルーで動く）
   Private Sub Ev_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
      Dim snapped As Boolean = False
      Select Case SwitchMode
         Case 0

            If e.Button = Windows.Forms.MouseButtons.Left Then
               ' Vertical moves are allowed only while the tab is fully open (Left 0) and not
               ' already sliding sideways. The proposed top is Me.Top minus (msy - e.Y). It must
               ' stay strictly inside the working area and, before a vertical drag has begun,
               ' differ by more than 5 pixels.
               If PictureBox1.Left = 0 And (SlideMode = "MOVE_V" Or SlideMode = "") Then
                  If (Me.Top - (msy - e.Y) > 0 And Me.Top - (msy - e.Y) < Screen.PrimaryScreen.WorkingArea.Height - Me.Height) AndAlso (Math.Abs(Me.Top - (Me.Top - (msy - e.Y))) > 5 Or SlideMode = "MOVE_V") Then
                     For I As Integer = 0 To My.Application.OpenForms.Count - 1
                        If Microsoft.VisualBasic.Left(My.Application.OpenForms(I).Text, 4) = "SLLC" Then
                           If My.Application.OpenForms(I).Tag <> Me.Tag Then
                              ' Snap targets are limited to other tabs at a rest position Timer3
                              ' can produce: their stored top, or that top plus or minus half a
                              ' form height.
                              If (getCmdRec_TOP(My.Application.OpenForms(I).Tag) = My.Application.OpenForms(I).Top) Or (CInt(getCmdRec_TOP(My.Application.OpenForms(I).Tag) + Me.Height / 2) = My.Application.OpenForms(I).Top) Or (CInt(getCmdRec_TOP(My.Application.OpenForms(I).Tag) - Me.Height / 2) = My.Application.OpenForms(I).Top) Then
                                 ' Snaps below another tab when the proposed top is within 15
                                 ' pixels of its bottom, overlapping by one pixel. Example: other
                                 ' Top 200, Height 40 and proposed top 250 give 239.
                                 If Math.Abs(My.Application.OpenForms(I).Top + My.Application.OpenForms(I).Height - (Me.Top - (msy - e.Y))) < 15 Then
                                    Me.Top = My.Application.OpenForms(I).Top + My.Application.OpenForms(I).Height - 1
                                    snapped = True
                                    Exit For
                                 End If
                                 ' The same 15-pixel rule applies to this tab's bottom against the
                                 ' other's top, landing with one pixel of overlap above it.
                                 If Math.Abs(My.Application.OpenForms(I).Top - ((Me.Top - (msy - e.Y)) + Me.Height)) < 15 Then
                                    Me.Top = My.Application.OpenForms(I).Top - Me.Height + 1
                                    snapped = True
                                    Exit For
                                 End If
                              End If
                           End If
                        End If
                     Next
                     If snapped = False Then
                        Me.Top = Me.Top - (msy - e.Y)
                     End If
                     SlideMode = "MOVE_V"
                     Application.DoEvents()
                  End If
               End If

               ' The sideways step uses msx the same way. Any positive Left up to the form width
               ' is accepted, so pushing past SizeMin is possible, and that arms the launch in
               ' Timer1.
               If SlideMode = "MOVE_H" Or SlideMode = "" Then
                  If (PictureBox1.Left - (msx - e.X)) > 0 Then

                     ' X軸に動かしたい位置を設定する
                     If PictureBox1.Left - (msx - e.X) <= Me.Width Then
                        PictureBox1.Left = PictureBox1.Left - (msx - e.X)
                     End If
                     SlideMode = "MOVE_H"
                  Else
                     ' At or past the left edge the box is clamped to 0. On first reaching it, msy
                     ' is reset to the current Y so a vertical drag starts from this point.
                     If PictureBox1.Left <> 0 Then
                        msy = e.Y
                     End If
                     PictureBox1.Left = 0
                  End If
               End If
            End If
      End Select
   End Sub

   '横スライドのマウスボタンを離す
   Private Sub Ev_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
      ' A right click opens the menu only when the tab is fully open; the point converts the
      ' control-relative click to screen coordinates.
      If e.Button = Windows.Forms.MouseButtons.Right And PictureBox1.Left = 0 Then
         Dim pt As Point
         pt.X = Me.Left + PictureBox1.Left + e.X
         pt.Y = Me.Top + e.Y
         ContextMenuStrip1.Show(pt)
      Else
         If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Any release short of fully open hands over to Timer1, which slides back and may
            ' launch.
            If PictureBox1.Left <> 0 Then
               Timer1.Enabled = True
            Else
               ' A finished vertical drag makes the current Top the target and stores every tab's
               ' top.
               If SlideMode = "MOVE_V" Then
                  TargetTop = Me.Top
                  SaveTopALL()
                  SlideMode = ""
                  Me.Refresh()
               End If
               If SlideMode = "MOVE_H" Then

                  ' Opening a ViewSwitch tab while the others are hidden shows them again and sets
                  ' ViewFlg.
                  If Split(CmdRec(Me.Tag), ",")(1) = "ViewSwitch" Then
                     If ViewFlg = False Then
                        For I As Integer = 0 To (My.Application.OpenForms.Count - 1)
                           If My.Application.OpenForms(I).Name = "Switch1" Then
                              If My.Application.OpenForms(I).Tag <> Me.Tag Then
                                 My.Application.OpenForms(I).Visible = True
                              End If
                           End If
                        Next I
                        ViewFlg = True
                        PicIcon.Image = My.Resources.IconView
                     End If
                  End If
               End If
            End If
         End If
      End If
   End Sub
#End Region


   ''' <summary>
   ''' ShowDialog blocks until the dialog closes, so the record reread below already holds the
   ''' edits. Field 4 picks one of four skins, 0 to 3; any other value keeps the current image.
   ''' </summary>
   Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
      Edit.idx = Me.Tag
      Edit.ShowDialog()

      Dim TmpCmdRec() As String = Split(CmdRec(Me.Tag), ",")
      Me.Text = "SLLC(" & TmpCmdRec(0) & ")"
      Me.lbl_Title.Text = TmpCmdRec(0)
      Me.PicIcon.Image = getIcon(Split(CmdRec(Me.Tag), ",")(1))
      Select Case TmpCmdRec(4)
         Case 0
            Me.PictureBox1.Image = Me.PicType1.Image
         Case 1
            Me.PictureBox1.Image = Me.PicType2.Image
         Case 2
            Me.PictureBox1.Image = Me.PicType3.Image
         Case 3
            Me.PictureBox1.Image = Me.PicType4.Image
      End Select
      SettingSave()
   End Sub

   Private Sub Ev_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbl_Title.DragEnter
      ' Accepts dropped files or text as a link; the handler is on lbl_Title, so drops land on the
      ' title label.
      If e.Data.GetDataPresent(DataFormats.FileDrop) Or e.Data.GetDataPresent(DataFormats.Text) Then
         '対象のデータであればドロップを許可する
         e.Effect = DragDropEffects.Link
      Else
         'それ以外のデータであればドロップを許可しない
         e.Effect = DragDropEffects.None
      End If
   End Sub

   Private Sub Ev_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lbl_Title.DragDrop
      Dim file As String = ""
      Dim TmpCmdRec() As String = Split(CmdRec(Me.Tag), ",")
      ' For files only the first path is kept, and its file name becomes the title.
      If e.Data.GetDataPresent(DataFormats.FileDrop) Then
         'ファイルがドロップされた場合
         file = e.Data.GetData(DataFormats.FileDrop)(0)
         TmpCmdRec(0) = My.Computer.FileSystem.GetName(file)
      End If
      ' Text is checked after files, so when both formats are present the text wins.
      If e.Data.GetDataPresent(DataFormats.Text) Then
         'テキストがドロップされた場合
         file = e.Data.GetData(DataFormats.Text)
         ' A URL's host is the title; text with fewer than two "/" is its own title.
         If UBound(Split(file, "/")) >= 2 Then
            TmpCmdRec(0) = Split(file, "/")(2)
         Else
            TmpCmdRec(0) = file
         End If

      End If
      ' Nothing is written unless a path or text arrived. The dropped value becomes field 1 and
      ' the current Top is stored for the active orientation, in CmdRec only, until a later
      ' SettingSave.
      If file <> "" Then

         If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
            CmdRec(Me.Tag) = TmpCmdRec(0) & "," & file & "," & Me.Top.ToString & "," & TmpCmdRec(3) & "," & TmpCmdRec(4)
         Else
            CmdRec(Me.Tag) = TmpCmdRec(0) & "," & file & "," & TmpCmdRec(2) & "," & Me.Top.ToString & "," & TmpCmdRec(4)
         End If

         Me.Text = "SLLC(" & TmpCmdRec(0) & ")"
         Me.lbl_Title.Text = TmpCmdRec(0)
         Me.PicIcon.Image = getIcon(file)
      End If
   End Sub


   Private Sub DeleteLauncherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLauncherToolStripMenuItem.Click
      ' Blanking the record instead of removing it keeps every other form's Tag index pointing at
      ' its own record.
      CmdRec(Me.Tag) = ""
      Me.Close()
   End Sub

   Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
      Dim LaunchCnt As Integer = 0
      ' Counts non-empty records. Deletion needs at least two, so the last launcher cannot be
      ' removed, and adding stops at LimitCnt.
      For I As Integer = 0 To CmdRec.Count - 1
         If CmdRec(I) <> "" Then
            LaunchCnt += 1
         End If
      Next
      If LaunchCnt >= 2 Then
         Me.DeleteLauncherToolStripMenuItem.Enabled = True
      Else
         Me.DeleteLauncherToolStripMenuItem.Enabled = False
      End If
      If LaunchCnt >= Switch1.LimitCnt Then
         Me.AddLauncherToolStripMenuItem.Enabled = False
      Else
         Me.AddLauncherToolStripMenuItem.Enabled = True
      End If

   End Sub

   Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
      Me.ContextMenuStrip1.Close()
      ' Restarting Timer1 slides the open tab back to rest; from Left 0 it returns without
      ' launching.
      Timer1.Enabled = True

   End Sub

   Private Sub NewLauncherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewLauncherToolStripMenuItem.Click
      ' ReDim Preserve with upper bound Count adds one empty slot at the end, and its index,
      ' CmdRec.Count - 1, is passed to NewLauncher.
      ReDim Preserve CmdRec(CmdRec.Count)
      Call NewLauncher(CmdRec.Count - 1, "NewLauncher", "")
   End Sub

   Private Sub MyDocumentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyDocumentsToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      Call NewLauncher(CmdRec.Count - 1, "My Documents", My.Computer.FileSystem.SpecialDirectories.MyDocuments)
   End Sub


   Private Sub MyPicturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyPicturesToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      Call NewLauncher(CmdRec.Count - 1, "My Pictures", My.Computer.FileSystem.SpecialDirectories.MyPictures)
   End Sub

   Private Sub MyMusicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyMusicToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      Call NewLauncher(CmdRec.Count - 1, "My Music", My.Computer.FileSystem.SpecialDirectories.MyMusic)
   End Sub

   Private Sub MyVideosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyVideosToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      ' The sibling folder is built by removing the Documents folder's own name from its path.
      ' Example: "X:\Home\Documents" becomes "X:\Home\" plus "Videos".
      Dim TmpFld As String = Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Computer.FileSystem.GetName(My.Computer.FileSystem.SpecialDirectories.MyDocuments), "") & "Videos"
      If My.Computer.FileSystem.DirectoryExists(TmpFld) Then
         Call NewLauncher(CmdRec.Count - 1, "My Videos", TmpFld)
      Else
         MsgBox("Directory Not Found", MsgBoxStyle.Exclamation, "Warning")
      End If
   End Sub

   Private Sub MyDownloadsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyDownloadsToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      ' Uses the same sibling-folder rule with "Downloads"; the title passed is "Download".
      Dim TmpFld As String = Replace(My.Computer.FileSystem.SpecialDirectories.MyDocuments, My.Computer.FileSystem.GetName(My.Computer.FileSystem.SpecialDirectories.MyDocuments), "") & "Downloads"
      If My.Computer.FileSystem.DirectoryExists(TmpFld) Then
         Call NewLauncher(CmdRec.Count - 1, "Download", TmpFld)
      Else
         MsgBox("Directory Not Found", MsgBoxStyle.Exclamation, "Warning")
      End If
   End Sub

   Private Sub ProgramsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramsToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      Call NewLauncher(CmdRec.Count - 1, "Programs", My.Computer.FileSystem.SpecialDirectories.Programs)
   End Sub

   Private Sub ProgramFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramFilesToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      Call NewLauncher(CmdRec.Count - 1, "Program Files", My.Computer.FileSystem.SpecialDirectories.ProgramFiles)
   End Sub

   Private Sub ViewSwitchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSwitchToolStripMenuItem.Click
      ReDim Preserve CmdRec(CmdRec.Count)
      ' Field 1 "ViewSwitch" marks the visibility toggle that Timer1 and the mouse-up handler
      ' treat specially.
      Call NewLauncher(CmdRec.Count - 1, "ViewSwitch", "ViewSwitch")
   End Sub

   Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
      ' Re-docks when the form has left the right edge or the working-area size text differs from
      ' the one ViewStart stored. Timer3 is paused so it does not ease the form during the move.
      If Me.Left <> System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width Or ScreenSize <> System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width.ToString & "/" & System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height.ToString Then
         Timer3.Enabled = False
         ViewStart()
         Timer3.Enabled = True
      End If
   End Sub

   Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
      ' Tag serves as a busy flag, so a tick that starts while another is still running returns at
      ' once.
      If Timer3.Tag = "True" Then
         Exit Sub
      End If
      Timer3.Tag = "True"

      Dim FindCnt As Integer = 0
      Dim chkTarget As Boolean = False

      ' Works only while no drag is in progress; the stored top for the current orientation is the
      ' base for the target.
      If SlideMode = "" Then
         Dim ChkTop As Integer
         If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
            ChkTop = Split(CmdRec(Me.Tag), ",")(2)
         Else
            ChkTop = Split(CmdRec(Me.Tag), ",")(3)
         End If

         For I As Integer = 0 To (My.Application.OpenForms.Count - 1)
            If Microsoft.VisualBasic.Left(My.Application.OpenForms(I).Text, 4) = "SLLC" Then
               If My.Application.OpenForms(I).Tag <> Me.Tag Then
                  ' The first other tab within Height - 2 of this tab's stored top counts as
                  ' overlapping. This tab then aims half a height away, down if the other is above
                  ' and up otherwise, clamped to the working area. Example: Height 40, stored top
                  ' 300 and the other at 290 give a target of 320.
                  If Math.Abs(My.Application.OpenForms(I).Top - ChkTop) < Me.Height - 2 Then
                     chkTarget = True
                     If My.Application.OpenForms(I).Top - ChkTop < 0 Then
                        TargetTop = ChkTop + (Me.Height / 2)
                        If TargetTop > Screen.PrimaryScreen.WorkingArea.Height - Me.Height Then
                           TargetTop = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
                        End If
                     Else
                        TargetTop = ChkTop - (Me.Height / 2)
                        If TargetTop < 0 Then
                           TargetTop = 0
                        End If
                     End If
                     Exit For
                  End If
               End If
            End If
         Next
         ' With no overlap the stored top is the target. If the form is above or below the working
         ' area, the target is clamped to the nearest edge and written back into the record's
         ' field for the current orientation.
         If chkTarget = False Then
            TargetTop = ChkTop
            If Me.Top < 0 Or Me.Top > Screen.PrimaryScreen.WorkingArea.Height - Me.Height Then
               If Me.Top < 0 Then
                  TargetTop = 0
               End If
               If Me.Top > Screen.PrimaryScreen.WorkingArea.Height - Me.Height Then
                  TargetTop = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
               End If
               Dim TmpCmdRec() As String = Split(CmdRec(Me.Tag), ",")
               If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
                  CmdRec(Me.Tag) = TmpCmdRec(0) & "," & TmpCmdRec(1) & "," & TargetTop.ToString & "," & TmpCmdRec(3) & "," & TmpCmdRec(4)
               Else
                  CmdRec(Me.Tag) = TmpCmdRec(0) & "," & TmpCmdRec(1) & "," & TmpCmdRec(2) & "," & TargetTop.ToString & "," & TmpCmdRec(4)
               End If
            End If
         End If

         ' Eases toward the target. Within 1 pixel it snaps; if the gap is at most 25 pixels it
         ' covers half of it, otherwise a fifth. Example: a gap of 100 moves 20, and a gap of 20
         ' moves 10.
         If Math.Abs(Me.Top - TargetTop) <= 1 Then
            Me.Top = TargetTop
         Else
            If Math.Abs(TargetTop - Me.Top) * 0.2 <= 5 Then
               Me.Top = Me.Top + ((TargetTop - Me.Top) * 0.5)
            Else
               Me.Top = Me.Top + ((TargetTop - Me.Top) * 0.2)
            End If

         End If
      End If
      Timer3.Tag = ""
   End Sub

   '一括保存処理
   Private Sub SaveTopALL()
      Dim idx As Integer
      Dim TmpCmdRec() As String
      ' Writes each SLLC form's current Top into its own record's field for the current
      ' orientation, padding with four commas so fields 0 to 4 exist.
      For I As Integer = 0 To (My.Application.OpenForms.Count - 1)
         If Microsoft.VisualBasic.Left(My.Application.OpenForms(I).Text, 4) = "SLLC" Then
            idx = My.Application.OpenForms(I).Tag
            TmpCmdRec = Split(CmdRec(idx) & ",,,,", ",")
            If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
               ' If the other orientation's field still equals the working-area width times 0.7 as
               ' text, it is replaced by this Top scaled by width over height. Example: on 1600 by
               ' 900, a field 3 of "1120" with Top 300 becomes about 533.33 as text.
               If TmpCmdRec(3).Trim() = Trim(Screen.PrimaryScreen.WorkingArea.Width * 0.7) Then
                  TmpCmdRec(3) = Trim(My.Application.OpenForms(I).Top * (Screen.PrimaryScreen.WorkingArea.Width / Screen.PrimaryScreen.WorkingArea.Height))
               End If
               CmdRec(idx) = TmpCmdRec(0) & "," & TmpCmdRec(1) & "," & My.Application.OpenForms(I).Top.ToString & "," & TmpCmdRec(3) & "," & TmpCmdRec(4)
            Else
               If TmpCmdRec(2).Trim() = Trim(Screen.PrimaryScreen.WorkingArea.Width * 0.7) Then
                  TmpCmdRec(2) = Trim(My.Application.OpenForms(I).Top * (Screen.PrimaryScreen.WorkingArea.Width / Screen.PrimaryScreen.WorkingArea.Height))
               End If
               CmdRec(idx) = TmpCmdRec(0) & "," & TmpCmdRec(1) & "," & TmpCmdRec(2) & "," & My.Application.OpenForms(I).Top.ToString & "," & TmpCmdRec(4)
            End If

         End If
      Next

      ' A single SettingSave after the loop persists all records.
      SettingSave()
   End Sub


End Class
