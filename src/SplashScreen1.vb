''' <summary>
''' Fills the splash form's labels from the assembly's metadata when it loads, and closes the form
''' when Label1 is clicked. The version label's designer text serves as a format string that takes
''' the major and minor version numbers.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' アプリケーションタイトル
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' An empty title falls back to the assembly name, stripped of any extension.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' バージョン情報
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' 著作権情報
        Copyright.Text = My.Application.Info.Copyright

        ' 会社名
        Company.Text = My.Application.Info.CompanyName

        ' 著作権表記
        Copyright2.Text = ApplicationTitle.Text & Copyright2.Text
        ' Every "Company" in the joined text, including any inside the prepended title, becomes
        ' the company name.
        Copyright2.Text = Replace(Copyright2.Text, "Company", My.Application.Info.CompanyName)

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Close()
    End Sub

    Private Sub Copyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copyright.Click

    End Sub
End Class
