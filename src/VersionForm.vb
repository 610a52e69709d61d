Imports System.IO
Imports System.Net

Public Class VersionForm

    Private version As String = ""
    Private Sub FormVersion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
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
            ' program, and a missing path becomes an empty file name. Using disposes the returned
            ' Process, which may be Nothing.
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(If(My.Settings.BrowserPath, ""), "http://amother-site.example/a_mother/")

            End Using
        Else
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start("http://amother-site.example/a_mother/")

            End Using
        End If
    End Sub

    '新しいバージョンがないか確認する
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim strReader As String = ""
        Dim ni As System.Version = Nothing
        'HTMLを読む
        Try
            Using hw As New Net.WebClient
                Dim st As Stream = hw.OpenRead("http://amother-site.example/a_mother/newversion.txt")
                Using sr As New System.IO.StreamReader(st)
                    strReader = sr.ReadToEnd()
                End Using
            End Using
            '文字列をVersionに変換する
            ni = New System.Version(strReader)
        Catch ex As Exception
            ' A download failure, or text that is not a version number, shows this message and
            ' leaves without comparing versions.
            MessageBox.Show("新バージョンの情報を受信できませんでした" + vbCrLf + "回線の接続やファイヤーウォールの設定に問題が無い場合は時間を置いて再度試してみてください", "接続エラー")
            Return
        End Try
        ' Versions are compared part by part, so 1.10.0.0 is newer than 1.9.0.0.
        Dim oi As System.Version = New System.Version(version)
        If ni > oi Then
            If strReader.EndsWith("0") Then
                'スクリプトで吐き出したファイル末尾に改行も出力しているため、後ろ二文字を除く処理は不要になる
                strReader = strReader.Substring(0, 5)
            End If
            Dim result As DialogResult = MessageBox.Show("新バージョンがリリースされているようです" + vbCrLf + "ダウンロードページを確認しますか？", strReader + "がリリースされています", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
            If result = DialogResult.Yes Then
                'ブラウザを起動する
                If My.Settings.Browser = "user" Then
                    Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(If(My.Settings.BrowserPath, ""), "http://amother-site.example/a_mother/about.html#a6")
                    End Using
                Else
                    Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start("http://amother-site.example/a_mother/about.html#a6")
                    End Using
                End If
            Else
                Return
            End If
        Else
            If version.EndsWith("0") Then
                version = version.Substring(0, 5)
            End If
            MessageBox.Show("いま使われているアマザーは最新バージョンです", version)
        End If
    End Sub

    'バグ報告フォームをブラウザで開く
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If My.Settings.Browser = "user" Then
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(If(My.Settings.BrowserPath, ""), "http://amother-site.example/a_mother/mail.html")
            End Using
        Else
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start("http://amother-site.example/a_mother/mail.html")
            End Using
        End If
    End Sub

    'ボタンが押されたとき
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    'フォームをクリックすると
    Private Sub FormVersion_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        ' The form has no border, so clicking its background is one of the ways to close it.
        Me.Close()
    End Sub
End Class
