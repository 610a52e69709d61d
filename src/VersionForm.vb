' Shows the program's version and offers links to the project site, a new-version check and a bug
' report page. Each link opens either through the shell's default handler or, when the Browser
' setting is "user", as an argument to the program in BrowserPath. The version check downloads a
' text file, parses it as a System.Version and compares it with the version field filled at load.
Imports System.IO
Imports System.Net

Public Class VersionForm

    Private version As String = ""
    Private Sub VersionForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        version = System.Windows.Forms.Application.ProductVersion
        If version.EndsWith("0") Then
            Label1.Text = "バージョンは " + version.Remove(5, 2) + " です"
        Else
            Label1.Text = "バージョンは " + version + " です"
        End If

    End Sub


    '公式サイトに飛ぶ
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        If My.Settings.Browser = "user" Then
            ' With the user browser setting, the URL is passed as an argument to the configured
            ' program, and a missing path becomes an empty file name.
            System.Diagnostics.Process.Start(If(My.Settings.BrowserPath, ""), "http://amother-site.example/a_mother/")
        Else
            ' Starting the URL itself lets the shell open it with the system's default handler.
            System.Diagnostics.Process.Start("http://amother-site.example/a_mother/")
        End If
    End Sub

    '新しいバージョンがないか確認する
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim newVersionText As String = ""
        Dim newVersion As System.Version = Nothing
        'HTMLを読む
        Try
            Using client As New Net.WebClient
                ' Disposing the StreamReader also closes the downloaded stream. The whole response
                ' text is what gets parsed as the version.
                Dim st As Stream = client.OpenRead("http://amother-site.example/a_mother/newversion.txt")
                Using sr As New System.IO.StreamReader(st)
                    newVersionText = sr.ReadToEnd()
                End Using
            End Using
            '文字列をVersionに変換する
            newVersion = New System.Version(newVersionText)
        Catch ex As Exception
            ' A download failure, or text that is not a version number, shows this message and
            ' leaves without comparing versions.
            MessageBox.Show("新バージョンの情報を受信できませんでした" + vbCrLf + "回線の接続やファイヤーウォールの設定に問題が無い場合は時間を置いて再度試してみてください", "接続エラー")
            Return
        End Try
        ' Versions are compared part by part, so 1.10.0.0 is newer than 1.9.0.0.
        Dim currentVersion As System.Version = New System.Version(version)
        ' The version field set in the Load handler is parsed here, so it must already hold the
        ' running program's version.
        If newVersion > currentVersion Then
            If newVersionText.EndsWith("0") Then
                'スクリプトで吐き出したファイル末尾に改行も出力しているため、後ろ二文字を除く処理は不要になる
                newVersionText = newVersionText.Substring(0, 5)
            End If
            Dim result As DialogResult = MessageBox.Show("新バージョンがリリースされているようです" + vbCrLf + "ダウンロードページを確認しますか？", newVersionText + "がリリースされています", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
            ' Yes opens the download page with the same browser choice as the other links; No
            ' simply returns.
            If result = DialogResult.Yes Then
                'ブラウザを起動する
                If My.Settings.Browser = "user" Then
                    System.Diagnostics.Process.Start(If(My.Settings.BrowserPath, ""), "http://amother-site.example/a_mother/about.html#a6")
                Else
                    System.Diagnostics.Process.Start("http://amother-site.example/a_mother/about.html#a6")
                End If
            Else
                Return
            End If
        Else
            ' The field itself is shortened rather than a local copy, so later clicks parse and
            ' show the shortened text.
            If version.EndsWith("0") Then
                version = version.Substring(0, 5)
            End If
            MessageBox.Show("いま使われているアマザーは最新バージョンです", version)
        End If
    End Sub

    'バグ報告フォームをブラウザで開く
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If My.Settings.Browser = "user" Then
            System.Diagnostics.Process.Start(If(My.Settings.BrowserPath, ""), "http://amother-site.example/a_mother/mail.html")
        Else
            System.Diagnostics.Process.Start("http://amother-site.example/a_mother/mail.html")
        End If
    End Sub

    'ボタンが押されたとき
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button and a click anywhere on the form's own surface both close the form.
        Me.Close()
    End Sub

    'フォームをクリックすると
    Private Sub VersionForm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Me.Close()
    End Sub
End Class
