' Picks a picture for a launcher's target. getIcon starts from the system question icon and
' returns a built-in picture for the name ViewSwitch. For any other non-empty name it asks the
' shell for the file's icon through SHGetFileInfo. Network paths are checked first: when the
' network is down or the host does not answer, the exclamation icon is returned without asking the
' shell. getExecName uses FindExecutable to find the program registered for a file.
Imports System.Runtime.InteropServices
Imports System.Text


Module Module_getIcon

    <DllImport("shell32.dll", EntryPoint:="FindExecutable")> _
    Private Function FindExecutable(ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As StringBuilder) As Int32
    End Function

    Private Declare Function SHGetFileInfo Lib "shell32.dll" Alias "SHGetFileInfo" (ByVal pszPath As String, ByVal dwFileAttributes As Int32, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Int32, ByVal uFlags As Int32) As IntPtr

    <DllImport("user32.dll")> _
    Private Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    Private Const SHGFI_ICON As Int32 = &H100                      'アイコンの取得
    Private Const SHGFI_SMALLICON As Int32 = &H1                   '小さいサイズを指定
    Private Const SHGFI_LARGEICON As Int32 = &H0                   '大きいサイズを指定

    ''' <summary>
    ''' Must match the native shell structure field for field; the two strings are fixed buffers of
    ''' 260 and 80 characters.
    ''' </summary>
    Private Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public szTypeName As String
    End Structure

    Private nIndex As Object = 0


    Public Function getIcon(ByVal wFileName As String) As Drawing.Bitmap


        getIcon = SystemIcons.Question.ToBitmap

        If wFileName = "ViewSwitch" Then
            getIcon = My.Resources.IconView
            Exit Function
        End If

        Dim fInfo As SHFILEINFO = New SHFILEINFO()
        Dim wName As String
        
        wName = getExecName(wFileName)

        'オプション処理用
        Dim AskShell As Boolean

        AskShell = True
        If wFileName <> "" Then
            If Left(wFileName, 2) = "\\" Then

                If My.Computer.Network.IsAvailable = False Then
                    getIcon = SystemIcons.Exclamation.ToBitmap

                    AskShell = False

                Else
                    ' A host name that does not resolve makes Ping throw; it is unreachable too.
                    Try
                        ' For \\host\share\file, splitting on \ gives two empty fields and then
                        ' the host, hence index 2.
                        If My.Computer.Network.Ping(Split(wFileName, "\")(2)) = False Then
                            getIcon = SystemIcons.Exclamation.ToBitmap

                            AskShell = False
                        End If
                    Catch ex As Exception
                        getIcon = SystemIcons.Exclamation.ToBitmap
                        AskShell = False
                    End Try

                End If
            End If
        Else
            ' An empty name keeps the question icon.
            AskShell = False
        End If

        If AskShell = True Then

            Try

                ' With only SHGFI_ICON set, the shell returns the large icon.
                SHGetFileInfo(wFileName, 0, fInfo, Marshal.SizeOf(fInfo), SHGFI_ICON)

                getIcon = Icon.FromHandle(fInfo.hIcon).ToBitmap
                ' The shell's icon handle is ours to free once it is copied.
                DestroyIcon(fInfo.hIcon)

            Catch ex As Exception
                ' Any failure in the shell call or the conversion falls back to the question icon.
                getIcon = SystemIcons.Question.ToBitmap
            End Try
        End If

    End Function

    Public Function getExecName(ByVal wFileName) As String

        Dim buf = New StringBuilder(255)

        ' FindExecutable reports success with a value greater than 32; any other value yields an
        ' empty string.
        If (FindExecutable(wFileName, Nothing, buf) > 32) Then
            getExecName = buf.ToString()
        Else
            getExecName = ""
        End If

    End Function

End Module
