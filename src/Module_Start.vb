' Rebuilds the saved launchers at start-up and keeps their records. Each CmdRec slot holds a
' comma-separated record: title, command, position for a wide screen, position for a tall screen,
' and colour index. These records are stored in the per-user application settings under
' LinkString. main loads them once and opens one Switch1 window per slot through NewLauncherForm,
' writing a default record into any empty slot. NewLauncher fills a slot for a new launcher the
' same way, and SettingSave writes the array back.
Imports System.Threading
Imports System.Reflection


Module Module_Start

    ''' <summary>
    ''' Holds one record per launcher slot; the array index is the value each window keeps in its
    ''' Tag.
    ''' </summary>
    Public CmdRec() As String
    Public ViewFlg As Boolean = True

    Public EndFlg As Boolean = False
    Public StartFlg As Boolean = False

    Dim SetupFilePath As String = My.Application.Info.DirectoryPath & "\Setup.ini"

    Public Sub main()
        Dim wFields() As String

        Dim wTitle As String = ""
        Dim wCmd As String = ""
        Dim wTop As Integer
        Dim wColor As Integer = 0


        StartFlg = True

        SettingLoad()

        For i = 0 To CmdRec.Count - 1

            ' Shows progress on the start form, for example 3/5 while the third of five slots is
            ' built.
            MainForm.lbl_Load.Text = (i + 1).ToString + "/" + CmdRec.Count.ToString

            If CmdRec(i) <> "" Then

                wFields = Split(CmdRec(i), ",")

                wTitle = wFields(0)
                wCmd = wFields(1)

                ' Field 2 is used when the working area is wider than tall, and field 3 otherwise.
                If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
                    wTop = wFields(2)
                Else
                    wTop = wFields(3)
                End If

                ' A non-numeric colour field falls back to 0, the first picture.
                If IsNumeric(wFields(4)) Then
                    wColor = wFields(4)
                Else
                    wColor = 0
                End If

            Else

                wTitle = "NewLaunchar"
                wCmd = ""
                wColor = 0

                Dim wWidth As Integer

                ' An empty slot gets a default record placed at 70% of the working area. For a
                ' 1920x1040 area this gives field 2 = 728 and field 3 = 1344, so the record is
                ' "NewLaunchar,,728,1344,0" and the window uses 728.
                If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
                    wTop = Screen.PrimaryScreen.WorkingArea.Height * 0.7
                    wWidth = Screen.PrimaryScreen.WorkingArea.Width * 0.7

                    CmdRec(i) = wTitle + "," + wCmd + "," + wTop.ToString + "," + wWidth.ToString + "," + wColor.ToString
                Else
                    wWidth = Screen.PrimaryScreen.WorkingArea.Height * 0.7
                    wTop = Screen.PrimaryScreen.WorkingArea.Width * 0.7

                    CmdRec(i) = wTitle + "," + wCmd + "," + wTop.ToString + "," + wWidth.ToString + "," + wColor.ToString
                    ' Field 2 holds 70% of the width and field 3 holds 70% of the height. This
                    ' branch therefore uses 70% of the height, as the wide branch does: on a
                    ' 1040x1920 area that is 1344.
                    wTop = wWidth
                End If

            End If

            NewLauncherForm(i, wTitle, wCmd, wTop, wColor)

            ' Pausing and pumping messages lets each new window and the progress label paint
            ' before the next window is made.
            Thread.Sleep(100)
            My.Application.DoEvents()

        Next

    End Sub

    ''' <summary>
    ''' Builds a default record for slot idx with the given title and command and colour 0, using
    ''' the same 70% placement as an empty slot in main, then opens its window. The slot must
    ''' already exist in CmdRec.
    ''' </summary>
    Public Sub NewLauncher(ByVal idx As Integer, ByVal wTitle As String, ByVal wCmd As String)

        Dim wTop As Integer
        Dim wWidth As Integer

        If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
            wTop = Screen.PrimaryScreen.WorkingArea.Height * 0.7
            wWidth = Screen.PrimaryScreen.WorkingArea.Width * 0.7

            CmdRec(idx) = wTitle + "," + wCmd + "," + wTop.ToString + "," + wWidth.ToString + ",0"
        Else
            wWidth = Screen.PrimaryScreen.WorkingArea.Height * 0.7
            wTop = Screen.PrimaryScreen.WorkingArea.Width * 0.7

            CmdRec(idx) = wTitle + "," + wCmd + "," + wTop.ToString + "," + wWidth.ToString + ",0"
            wTop = wWidth

        End If


        NewLauncherForm(idx, wTitle, wCmd, wTop, 0)

    End Sub
    Public Sub NewLauncherForm(ByVal idx As Integer, ByVal wTitle As String, ByVal wCmd As String, ByVal wTop As Integer, ByVal wColor As Integer)

        Dim wForm As Switch1
        wForm = New Switch1

        wForm.Text = "SLLC(" + wTitle + ")"
        wForm.lbl_Title.Text = wTitle
        ' Tag ties the window to its CmdRec slot.
        wForm.Tag = idx
        wForm.SwitchMode = 0
        wForm.SwitchTop = wTop

        wForm.Show()

        ' Colour indexes outside 0 to 3 leave the picture unchanged.
        Select Case wColor
            Case 0
                wForm.PictureBox1.Image = wForm.PicType1.Image
            Case 1
                wForm.PictureBox1.Image = wForm.PicType2.Image
            Case 2
                wForm.PictureBox1.Image = wForm.PicType3.Image
            Case 3
                wForm.PictureBox1.Image = wForm.PicType4.Image

        End Select

    End Sub
    ''' <summary>
    ''' Reads MaxLink, then Link1 to LinkN into slots 0 to N-1. A missing or zero MaxLink still
    ''' yields one empty slot, so main builds one default launcher.
    ''' </summary>
    Private Sub SettingLoad()

        Dim wAppName As String = My.Application.Info.AssemblyName

        Dim wMaxLink As Integer
        Try
            wMaxLink = GetSetting(wAppName, "LinkString", "MaxLink", "0")

            Erase CmdRec

            If wMaxLink = 0 Then
                ReDim CmdRec(0)
            Else
                ReDim CmdRec(wMaxLink - 1)

            End If

            For i = 0 To wMaxLink - 1
                CmdRec(i) = GetSetting(wAppName, "LinkString", "Link" + (i + 1).ToString)
            Next
        Catch ex As Exception
            ' A bad stored value, such as a non-numeric MaxLink, discards the whole section and
            ' starts again from one empty slot.
            DeleteSetting(wAppName, "LinkString")
            ReDim CmdRec(0)
        End Try
    End Sub
    Public Sub SettingSave()

        Dim wAppName As String = My.Application.Info.AssemblyName
        Dim wSetCnt As Integer
        Dim wMaxLink As Integer

        ' The -1 default marks a missing section, so DeleteSetting is called only when the section
        ' exists.
        wMaxLink = GetSetting(wAppName, "LinkString", "MaxLink", "-1")
        If wMaxLink <> -1 Then
            DeleteSetting(wAppName, "LinkString")
        End If

        ' Empty slots are skipped and the rest are renumbered from Link1. Order is kept, but
        ' indexes after a gap shift: slots a, empty, b are saved as Link1=a, Link2=b, MaxLink=2.
        wSetCnt = 0
        For i = 0 To CmdRec.Count - 1
            If CmdRec(i) <> "" Then
                wSetCnt += 1
                SaveSetting(wAppName, "LinkString", "Link" + wSetCnt.ToString, CmdRec(i))
            End If
        Next

        SaveSetting(wAppName, "LinkString", "MaxLink", wSetCnt.ToString)

    End Sub

    ''' <summary>
    ''' Returns the position field of slot idx for the current orientation, chosen the same way as
    ''' in main.
    ''' </summary>
    Public Function getCmdRec_TOP(ByVal idx As Integer) As Integer

        If Screen.PrimaryScreen.WorkingArea.Width > Screen.PrimaryScreen.WorkingArea.Height Then
            getCmdRec_TOP = Split(CmdRec(idx), ",")(2)
        Else
            getCmdRec_TOP = Split(CmdRec(idx), ",")(3)
        End If

    End Function

End Module
