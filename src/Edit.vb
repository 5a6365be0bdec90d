Public Class Edit

    ''' <summary>
    ''' The index of the record in CmdRec that the dialog edits.
    ''' </summary>
    Public idx As Integer

    Private Sub Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wFields() As String = Split(CmdRec(idx), ",")
        txt_Title.Text = wFields(0)
        txt_Cmd.Text = wFields(1)
        cmb_Skin.SelectedIndex = wFields(4)
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' The landscape and portrait tops, fields 2 and 3, are kept as they are.
        Dim wFields() As String = Split(CmdRec(idx), ",")
        CmdRec(idx) = txt_Title.Text & "," & txt_Cmd.Text & "," & wFields(2) & "," & wFields(3) & "," & cmb_Skin.SelectedIndex.ToString
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

End Class
