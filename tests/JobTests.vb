Imports Xunit
Imports SlideLauncherTouchFree.My

Public Class JobTests

    Private Shared Function Area() As Rectangle
        Return Screen.PrimaryScreen.WorkingArea
    End Function

    <Fact>
    Sub Job01_Start_opens_one_tab_per_saved_launcher_or_a_first_one()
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
        UI.Run(Sub()
                   Fire(MyProject.Forms.MainForm, "Timer1_Tick")
                   Dim tab = Assert.Single(UI.Tabs())
                   Assert.Equal("NewLaunchar", tab.lbl_Title.Text)
                   Assert.Equal(CInt(Area.Height * 0.7), tab.Top)
                   Assert.Equal("NewLaunchar,," & CInt(Area.Height * 0.7) & "," & CInt(Area.Width * 0.7) & ",0", CmdRec(0))
               End Sub)
    End Sub

    Private Shared Function StartWith(ParamArray records() As String) As List(Of Switch1)
        For i = 0 To records.Length - 1
            SaveSetting(AppName, "LinkString", "Link" & (i + 1), records(i))
        Next
        SaveSetting(AppName, "LinkString", "MaxLink", records.Length.ToString())
        Fire(MyProject.Forms.MainForm, "Timer1_Tick")
        Return UI.Tabs().OrderBy(Function(t) t.Tag).ToList()
    End Function

    <Fact>
    Sub Job09_Edit_changes_title_command_and_skin_and_Cancel_changes_nothing()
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
                   Assert.Same(tab.PicType3.Image, tab.PictureBox1.Image)
                   Assert.Equal("News,/bin/ls,100,110,2", GetSetting(AppName, "LinkString", "Link1"))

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
    Sub Job14_Exit_closes_the_program_and_takes_the_tray_icon_away()
        UI.Run(Sub()
                   Dim main = MyProject.Forms.MainForm
                   main.Show()
                   main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   Assert.False(main.NotifyIcon1.Visible)
               End Sub)
    End Sub

End Class
