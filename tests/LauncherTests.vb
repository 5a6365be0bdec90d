Imports Xunit
Imports SlideLauncherTouchFree.My

''' <summary>
''' Each test passes its body to UI.Run, which starts it with no tabs open and no saved launchers.
''' The tests drive the forms by calling their handlers through Fire instead of sending real input.
''' A record reads Title,Command,landscape top,portrait top,skin index.
''' </summary>
Public Class LauncherTests

    ''' <summary>
    ''' The expected tab positions and default tops below are all computed from the primary screen's
    ''' working area.
    ''' </summary>
    Private Shared Function Area() As Rectangle
        Return Screen.PrimaryScreen.WorkingArea
    End Function

    <Fact>
    Sub Start_opens_one_tab_per_saved_launcher_or_a_first_one()
        ' Each saved record opens one tab. Its Tag is the record's index in CmdRec, counted from
        ' 0, while the setting names count from Link1. Top comes from field 2, and the tab sits
        ' flush with the right edge of the working area.
        UI.Run(Sub()
                   Dim tabs = StartWith("Mail,/bin/true,100,110,1", "Web,/bin/false,300,310,0")
                   Assert.Equal(2, tabs.Count)
                   Assert.Equal({"SLLC(Mail)", "SLLC(Web)"}, tabs.Select(Function(t) t.Text))
                   Assert.Equal({"Mail", "Web"}, tabs.Select(Function(t) t.lbl_Title.Text))
                   Assert.Equal({0, 1}, tabs.Select(Function(t) CInt(t.Tag)))
                   Assert.Equal({100, 300}, tabs.Select(Function(t) t.Top))
                   Assert.Equal(Area.Width - tabs(0).Width, tabs(0).Left)
                   Assert.Equal("2/2", MyProject.Forms.MainForm.lbl_Load.Text)
                   Assert.False(MyProject.Forms.MainForm.Visible)
               End Sub)
        ' UI.Run has deleted the LinkString section again, so loading finds no records and builds
        ' one default record. On a 1920×1040 working area that record would be
        ' "NewLaunchar,,728,1344,0", because CInt rounds 1040*0.7 and 1920*0.7.
        UI.Run(Sub()
                   Fire(MyProject.Forms.MainForm, "Timer1_Tick")
                   Dim tab = Assert.Single(UI.Tabs())
                   Assert.Equal("NewLaunchar", tab.lbl_Title.Text)
                   Assert.Equal(CInt(Area.Height * 0.7), tab.Top)
                   Assert.Equal("NewLaunchar,," & CInt(Area.Height * 0.7) & "," & CInt(Area.Width * 0.7) & ",0", CmdRec(0))
               End Sub)
    End Sub

    ''' <summary>
    ''' Writes Link1..LinkN and MaxLink=N, then ticks the main form's Timer1, which loads the
    ''' records into tabs. The tabs come back sorted by Tag, so tabs(i) shows record i.
    ''' </summary>
    Private Shared Function StartWith(ParamArray records() As String) As List(Of Switch1)
        For i = 0 To records.Length - 1
            SaveSetting(AppName, "LinkString", "Link" & (i + 1), records(i))
        Next
        SaveSetting(AppName, "LinkString", "MaxLink", records.Length.ToString())
        Fire(MyProject.Forms.MainForm, "Timer1_Tick")
        Return UI.Tabs().OrderBy(Function(t) t.Tag).ToList()
    End Function

    ''' <summary>
    ''' The tests below expect this bitmap for a blank command and for a plain file path.
    ''' </summary>
    Private Shared Function Question() As Image
        Return SystemIcons.Question.ToBitmap()
    End Function

    <Fact>
    Sub a_tab_follows_the_pointer_opens_and_eases_back_saving_its_top()
        UI.Run(Sub()
                   Dim tab = StartWith("Mail,/bin/true,100,110,0")(0)
                   Dim closed = tab.PictureBox1.Left
                   ' Pressing at x=100 and moving to x=60 shifts the icon 40 pixels left of its
                   ' closed spot. A second move to x=0 leaves it at Left 0, the fully open
                   ' position.
                   Mouse(tab, "Ev_MouseDown", 100, 10)
                   Mouse(tab, "Ev_MouseMove", 60, 10)
                   Assert.Equal(closed - 40, tab.PictureBox1.Left)
                   Mouse(tab, "Ev_MouseMove", 0, 10)
                   Assert.Equal(0, tab.PictureBox1.Left)
                   ' Released part-way: Timer1 eases it back and saves the top in the landscape field.
                   Mouse(tab, "Ev_MouseDown", 10, 10)
                   ' Pressed at 10 and moved to 50, the open icon goes from 0 to 40. Setting Top
                   ' to 150 stands in for a vertical drag before the release.
                   Mouse(tab, "Ev_MouseMove", 50, 10)
                   Assert.Equal(40, tab.PictureBox1.Left)
                   tab.Top = 150
                   Mouse(tab, "Ev_MouseUp", 50, 10)
                   Settle(tab)
                   Assert.Equal(closed, tab.PictureBox1.Left)
                   ' The new top reaches both the in-memory record and the saved Link1 setting.
                   ' The portrait field, 110, is left as it was.
                   Assert.Equal("Mail,/bin/true,150,110,0", CmdRec(0))
                   Assert.Equal("Mail,/bin/true,150,110,0", GetSetting(AppName, "LinkString", "Link1"))
               End Sub)
    End Sub

    <Fact>
    Sub a_release_past_the_closed_spot_starts_the_command_or_shows_the_error()
        ' The script proves that the command really ran by creating a "started" file. It relies on
        ' a Unix-like system with /bin/sh and chmod.
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim script = IO.Path.Combine(dir, "run.sh")
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch " & dir & "/started" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        UI.Run(Sub()
                   ' The second record's command points at a file that does not exist, so
                   ' launching it should fail.
                   Dim tabs = StartWith("Run," & script & ",100,110,0", "Bad," & dir & "/missing,300,310,0")
                   ' Launch presses at 10 and moves to 30, pushing the closed icon 20 pixels right
                   ' before the release. Settle then lets Timer1 bring it to rest.
                   Launch(tabs(0))
                   Assert.Equal(tabs(0).PictureBox1.Width - tabs(0).PictureBox1.Height, tabs(0).PictureBox1.Left)
                   ' The command starts in its own process, so the test polls for up to 50 × 100
                   ' ms for the file.
                   For i = 1 To 50
                       If IO.File.Exists(dir & "/started") Then Exit For
                       Threading.Thread.Sleep(100)
                   Next
                   Assert.True(IO.File.Exists(dir & "/started"))
                   ' The watcher must be in place before the failing launch. A modal message box
                   ' keeps Launch from returning, and the watcher's Windows Forms timer still
                   ' ticks inside that box's message loop.
                   Dim shown = AnswerMessageBox()
                   Launch(tabs(1))
                   Assert.StartsWith("Error:", Assert.Single(shown))
               End Sub)
    End Sub

    <Fact>
    Sub ViewSwitch_hides_and_shows_the_other_tabs()
        UI.Run(Sub()
                   Dim tabs = StartWith("Mail,/bin/true,100,110,0", "View,ViewSwitch,300,310,0")
                   Launch(tabs(1))
                   Assert.False(tabs(0).Visible)
                   Assert.True(SameImage(Global.SlideLauncherTouchFree.My.Resources.IconView2, tabs(1).PicIcon.Image))
                   Launch(tabs(1))
                   Assert.True(tabs(0).Visible)
                   Assert.True(SameImage(Global.SlideLauncherTouchFree.My.Resources.IconView, tabs(1).PicIcon.Image))
                   ' Sliding it fully open while the others are hidden shows them.
                   Launch(tabs(1))
                   SlideOpen(tabs(1))
                   Assert.True(tabs(0).Visible)
                   Assert.True(ViewFlg)
               End Sub)
    End Sub

    <Fact>
    Sub an_open_tab_moves_snaps_below_and_above_a_resting_tab_and_saves_all_tops()
        ' B's portrait field equals Area.Width * 0.7, the value a new record gets.
        UI.Run(Sub()
                   Dim tabs = StartWith("A,/bin/true,100,110,0", "B,/bin/true,300," & Area.Width * 0.7 & ",0")
                   Dim a = tabs(0), b = tabs(1)
                   SlideOpen(b)
                   ' Mouse coordinates are relative to the form, which moves with the drag. The
                   ' move to y=-90 shifts B up by 100, from 300 to 200, and after that the grab
                   ' point sits at y=10 again.
                   Mouse(b, "Ev_MouseDown", 0, 10)
                   Mouse(b, "Ev_MouseMove", 0, -90)
                   Assert.Equal(200, b.Top)
                   ' A further 60 up would bring B to 140, into A's span. B snaps instead to
                   ' overlap A's bottom edge by one pixel.
                   Mouse(b, "Ev_MouseMove", 0, -50)
                   Assert.Equal(a.Top + a.Height - 1, b.Top)
                   ' This y aims B's top at 60, which would overlap A from above, so B snaps to
                   ' overlap A's top edge by one pixel.
                   Mouse(b, "Ev_MouseMove", 0, 10 - (b.Top - 60))
                   Assert.Equal(a.Top - b.Height + 1, b.Top)
                   Mouse(b, "Ev_MouseUp", 0, 10)
                   ' The other orientation's default top (Width * 0.7) is replaced by the scaled top.
                   Dim scaled = Trim(b.Top * (Area.Width / Area.Height))
                   Assert.Equal("B,/bin/true," & b.Top & "," & scaled & ",0", CmdRec(1))
                   ' A was not moved, so its saved record stays as loaded. B's saved record
                   ' matches its in-memory one.
                   Assert.Equal("A,/bin/true,100,110,0", GetSetting(AppName, "LinkString", "Link1"))
                   Assert.Equal(CmdRec(1), GetSetting(AppName, "LinkString", "Link2"))
               End Sub)
    End Sub

    <Fact>
    Sub timers_push_overlapping_tabs_apart_and_bring_tabs_back()
        ' The tabs overlap by starting 10 pixels apart. Timer3 is disabled so that it moves only
        ' when the test fires it.
        UI.Run(Sub()
                   Dim tabs = StartWith("A,/bin/true,300,110,0", "B,/bin/true,310,110,0")
                   tabs.ForEach(Sub(t) t.Timer3.Enabled = False)
                   tabs(0).Top = 300
                   tabs(1).Top = 310
                   For i = 1 To 20
                       ' Twenty ticks of B's Timer3 push it down until it rests at 310 plus half
                       ' its height, rounded by CInt.
                       Fire(tabs(1), "Timer3_Tick")
                   Next
                   Assert.Equal(CInt(310 + tabs(1).Height / 2), tabs(1).Top)
               End Sub)
        UI.Run(Sub()
                   Dim tab = StartWith("A,/bin/true,300,110,0")(0)
                   tab.Timer3.Enabled = False
                   ' With the tab 40 pixels above the screen, Timer3 pulls it back to 0 and writes
                   ' 0 into field 2.
                   tab.Top = -40
                   For i = 1 To 20
                       Fire(tab, "Timer3_Tick")
                   Next
                   Assert.Equal(0, tab.Top)
                   Assert.Equal("A,/bin/true,0,110,0", CmdRec(0))
                   ' Off the right edge: Timer2 places it again.
                   tab.Left = 0
                   Fire(tab, "Timer2_Tick")
                   Assert.Equal(Area.Width - tab.Width, tab.Left)
               End Sub)
    End Sub

    <Fact>
    Sub Add_opens_a_new_launcher_and_a_missing_Videos_folder_is_reported()
        ' Each menu item adds a tab with the next Tag, so the sorted titles follow the order of
        ' the clicks. The My Pictures record's command is the special folder's path.
        UI.Run(Sub()
                   Dim tab = StartWith("Mail,/bin/true,100,110,0")(0)
                   tab.NewLauncherToolStripMenuItem.PerformClick()
                   tab.MyPicturesToolStripMenuItem.PerformClick()
                   Dim added = UI.Tabs().OrderBy(Function(t) t.Tag).ToList()
                   Assert.Equal({"Mail", "NewLauncher", "My Pictures"}, added.Select(Function(t) t.lbl_Title.Text))
                   Assert.Equal("My Pictures," & MyProject.Computer.FileSystem.SpecialDirectories.MyPictures, String.Join(",", Split(CmdRec(2), ",").Take(2)))
                   ' The tests' documents folder has no Videos folder beside it.
                   Dim shown = AnswerMessageBox()
                   ' The missing folder is reported in a message box and no tab is added, so three
                   ' tabs remain.
                   tab.MyVideosToolStripMenuItem.PerformClick()
                   Assert.Equal("Directory Not Found", Assert.Single(shown))
                   Assert.Equal(3, UI.Tabs().Count)
               End Sub)
    End Sub

    <Fact>
    Sub the_menu_offers_Delete_from_two_launchers_and_Add_below_five()
        ' With one launcher, Delete is disabled and Add is enabled.
        UI.Run(Sub()
                   Dim tab = StartWith("Mail,/bin/true,100,110,0")(0)
                   Fire(tab, "ContextMenuStrip1_Opening", New ComponentModel.CancelEventArgs())
                   Assert.False(tab.DeleteLauncherToolStripMenuItem.Enabled)
                   Assert.True(tab.AddLauncherToolStripMenuItem.Enabled)
                   ' Of these six slots, five are filled. With that, Delete turns on and Add turns
                   ' off.
                   CmdRec = {CmdRec(0), "", "B,,0,0,0", "C,,0,0,0", "D,,0,0,0", "E,,0,0,0"}
                   Fire(tab, "ContextMenuStrip1_Opening", New ComponentModel.CancelEventArgs())
                   Assert.True(tab.DeleteLauncherToolStripMenuItem.Enabled)
                   Assert.False(tab.AddLauncherToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub Delete_closes_the_tab_and_the_next_save_renumbers_the_rest()
        ' Deleting disposes the tab and blanks its slot instead of removing it, so the other tabs
        ' keep their indexes until the next save.
        UI.Run(Sub()
                   Dim tabs = StartWith("Mail,/bin/true,100,110,0", "Web,/bin/false,300,310,0")
                   tabs(0).DeleteLauncherToolStripMenuItem.PerformClick()
                   Assert.True(tabs(0).IsDisposed)
                   Assert.Equal("", CmdRec(0))
                   ' SettingSave skips blank slots and numbers the rest from Link1, which moves
                   ' Web from Link2 to Link1.
                   SettingSave()
                   Assert.Equal("1", GetSetting(AppName, "LinkString", "MaxLink"))
                   Assert.Equal("Web,/bin/false,300,310,0", GetSetting(AppName, "LinkString", "Link1"))
               End Sub)
    End Sub

    <Fact>
    Sub Cancel_closes_the_menu_and_slides_the_tab_back()
        ' Releasing the right button on an open tab shows the context menu. Cancel hides the menu,
        ' and Timer1 then slides the icon back to its closed spot.
        UI.Run(Sub()
                   Dim tab = StartWith("Mail,/bin/true,100,110,0")(0)
                   Dim closed = tab.PictureBox1.Left
                   SlideOpen(tab)
                   Mouse(tab, "Ev_MouseUp", 10, 10, MouseButtons.Right)
                   Assert.True(tab.ContextMenuStrip1.Visible)
                   tab.CancelToolStripMenuItem.PerformClick()
                   Assert.False(tab.ContextMenuStrip1.Visible)
                   Settle(tab)
                   Assert.Equal(closed, tab.PictureBox1.Left)
               End Sub)
    End Sub

    <Fact>
    Sub a_dropped_file_or_URL_becomes_the_command_and_title()
        UI.Run(Sub()
                   Dim tab = StartWith("View,ViewSwitch,100,110,0")(0)
                   Dim file = GetType(LauncherTests).Assembly.Location
                   ' A dropped file's title is its file name, and its icon is the question-mark
                   ' bitmap for a plain path.
                   Fire(tab, "Ev_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
                   Assert.Equal(IO.Path.GetFileName(file) & "," & file & ",100,110,0", CmdRec(0))
                   Assert.Equal("SLLC(" & IO.Path.GetFileName(file) & ")", tab.Text)
                   Assert.True(SameImage(Question(), tab.PicIcon.Image))
                   ' A dropped URL's title becomes its host name.
                   Fire(tab, "Ev_DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "https://example.org/news/"), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
                   Assert.Equal("example.org,https://example.org/news/,100,110,0", CmdRec(0))
                   Assert.Equal("example.org", tab.lbl_Title.Text)
                   ' Text that is no URL becomes both the command and the title.
                   Fire(tab, "Ev_DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "notes"), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
                   Assert.Equal("notes,notes,100,110,0", CmdRec(0))
               End Sub)
    End Sub

    <Fact>
    Sub launchers_are_saved_without_empty_slots_and_read_back()
        ' The empty slots at 0 and 2 are dropped on save, leaving MaxLink 2 and no Link3.
        ' GetSetting returns "" for the missing Link3.
        UI.Run(Sub()
                   CmdRec = {"", "A,/bin/true,100,110,0", "", "B,/bin/true,300,310,0"}
                   SettingSave()
                   Assert.Equal("2", GetSetting(AppName, "LinkString", "MaxLink"))
                   Assert.Equal("", GetSetting(AppName, "LinkString", "Link3"))
                   ' Loading back fills only the two saved records, in saved order.
                   Fire(MyProject.Forms.MainForm, "Timer1_Tick")
                   Assert.Equal({"A", "B"}, UI.Tabs().OrderBy(Function(t) t.Tag).Select(Function(t) t.lbl_Title.Text))
               End Sub)
        ' A MaxLink that is not a number clears the section and starts with one empty slot.
        UI.Run(Sub()
                   ' Link1 exists here, yet the unreadable MaxLink leads to a single default tab
                   ' and an emptied Link1.
                   SaveSetting(AppName, "LinkString", "Link1", "A,/bin/true,100,110,0")
                   SaveSetting(AppName, "LinkString", "MaxLink", "many")
                   Fire(MyProject.Forms.MainForm, "Timer1_Tick")
                   Assert.Equal("NewLaunchar", Assert.Single(UI.Tabs()).lbl_Title.Text)
                   Assert.Equal("", GetSetting(AppName, "LinkString", "Link1"))
               End Sub)
    End Sub

    <Fact>
    Sub Version_shows_the_About_box_once_loading_is_done()
        UI.Run(Sub()
                   Dim main = MyProject.Forms.MainForm
                   main.Show()
                   Fire(main, "ContextMenuStrip1_Opening", New ComponentModel.CancelEventArgs())
                   Assert.False(main.VersionToolStripMenuItem.Enabled)
                   Fire(main, "Timer1_Tick")
                   Fire(main, "ContextMenuStrip1_Opening", New ComponentModel.CancelEventArgs())
                   Assert.True(main.VersionToolStripMenuItem.Enabled)
                   Dim about As SplashScreen1 = Nothing
                   Dim notices As New List(Of String)
                   For i = 1 To 2
                       UI.WhenShown(Function(f) TypeOf f Is SplashScreen1, Sub(f)
                                                                               about = DirectCast(f, SplashScreen1)
                                                                               notices.Add(about.Copyright2.Text)
                                                                               Fire(about, "Label1_Click")
                                                                           End Sub)
                       main.VersionToolStripMenuItem.PerformClick()
                   Next
                   ' Shown again, the notice still names the title once.
                   Assert.Equal(notices(0), notices(1))
                   Dim info = MyProject.Application.Info
                   Assert.Equal(info.Title, about.ApplicationTitle.Text)
                   ' The minor version is padded to two digits, so version 1.5 reads "バージョン 1.05".
                   Assert.Equal(String.Format("バージョン {0}.{1:00}", info.Version.Major, info.Version.Minor), about.Version.Text)
                   Assert.Equal(info.Copyright, about.Copyright.Text)
                   Assert.Equal(info.CompanyName, about.Company.Text)
                   Assert.False(about.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub the_tab_icon_follows_the_command()
        UI.Run(Sub()
                   Assert.True(SameImage(Global.SlideLauncherTouchFree.My.Resources.IconView, getIcon("ViewSwitch")))
                   Assert.True(SameImage(Question(), getIcon("")))
                   Assert.True(SameImage(Question(), getIcon(GetType(LauncherTests).Assembly.Location)))
                   ' A share whose host does not resolve gives the exclamation icon.
                   Assert.True(SameImage(SystemIcons.Exclamation.ToBitmap(), getIcon("\\no-such-host.invalid\share\a.exe")))
               End Sub)
    End Sub

    <Fact>
    Sub Edit_changes_title_command_and_skin_and_Cancel_changes_nothing()
        UI.Run(Sub()
                   Dim tab = StartWith("Mail,/bin/true,100,110,0")(0)
                   Dim shown = ""
                   UI.WhenShown(Function(f) TypeOf f Is Edit, Sub(f)
                                                                 Dim dlg = DirectCast(f, Edit)
                                                                 shown = dlg.txt_Title.Text & "," & dlg.txt_Cmd.Text
                                                                 dlg.txt_Title.Text = "News"
                                                                 dlg.txt_Cmd.Text = "/bin/ls"
                                                                 dlg.cmb_Skin.SelectedIndex = 2
                                                                 dlg.btn_OK.PerformClick()
                                                             End Sub)
                   tab.EditToolStripMenuItem.PerformClick()
                   Assert.Equal("Mail,/bin/true", shown)
                   Assert.Equal("News,/bin/ls,100,110,2", CmdRec(0))
                   Assert.Equal("SLLC(News)", tab.Text)
                   Assert.Equal("News", tab.lbl_Title.Text)
                   ' Skin index 2 shows PicType3's image on the tab, the same instance rather than
                   ' a copy.
                   Assert.Same(tab.PicType3.Image, tab.PictureBox1.Image)
                   Assert.Equal("News,/bin/ls,100,110,2", GetSetting(AppName, "LinkString", "Link1"))

                   ' Cancel closes the dialog without writing, so the changed title is never
                   ' stored.
                   UI.WhenShown(Function(f) TypeOf f Is Edit, Sub(f)
                                                                 DirectCast(f, Edit).txt_Title.Text = "Other"
                                                                 DirectCast(f, Edit).btn_Cancel.PerformClick()
                                                             End Sub)
                   tab.EditToolStripMenuItem.PerformClick()
                   Assert.Equal("News,/bin/ls,100,110,2", CmdRec(0))
                   Assert.Equal("News", tab.lbl_Title.Text)
               End Sub)
    End Sub

    <Fact>
    Sub Exit_closes_the_program_and_takes_the_tray_icon_away()
        UI.Run(Sub()
                   Dim main = MyProject.Forms.MainForm
                   main.Show()
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   Assert.False(main.NotifyIcon1.Visible)
               End Sub)
    End Sub

End Class
