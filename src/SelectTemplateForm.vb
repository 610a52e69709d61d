' Load picks the folder, lists file names relative to it and reselects the name kept in
' MainForm.TextBox27. Each selection change rewrites preview\preview.html beside the executable
' and shows it in WebBrowser1. OK writes "...\" plus the name into TextBox27, which the next Load
' strips off again. DropForm's TopMost is off while this dialog is open and restored when it
' closes.
Imports System.IO

''' <summary>
''' Lists .txt and .htm templates from one folder, previews the selected one, and hands its path to
''' MainForm on OK.
''' </summary>
Public Class SelectTemplateForm
    ''' <summary>
    ''' Folder of the running assembly, without a trailing backslash; the template and preview paths
    ''' are built by appending to it.
    ''' </summary>
    Private appPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

    Private Sub SelectTemplateForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = My.Settings.sizeForm4

        ' The folder is taken from "templates" beside the executable, or else from the folder of
        ' MainForm._templatePath. If neither exists the dialog closes. The second path has no trailing
        ' backslash, so item names then start with one, and folder plus item still rebuilds the
        ' full path.
        If Directory.Exists(appPath & "\templates\") = True Then
            TextBox4.Text = appPath & "\templates\"
        ElseIf File.Exists(MainForm._templatePath) = True Then
            TextBox4.Text = MainForm._templatePath.Substring(0, MainForm._templatePath.LastIndexOf("\"))
        Else
            MessageBox.Show("テンプレートフォルダがありません" & vbCrLf & "アマザーのファイル構成を見直してみてください", "アマザー")
            ' Return keeps the list-filling code below from running on a folder that does not
            ' exist.
            Me.Close()
            Return
        End If
        ' GetFiles returns each path as the folder text plus the file name, so removing this many
        ' characters leaves the name: with "C:\app\templates\" (17 characters),
        ' "C:\app\templates\a.txt" becomes "a.txt".
        Dim folderLength As Integer = TextBox4.Text.Length
        ' TextBox27 holds "...\" plus the name, as written by Button1_Click. Remove drops those
        ' four characters, and text shorter than four characters makes Remove throw.
        Dim lastTemplate As String = MainForm.TextBox27.Text.Remove(0, 4)
        Dim txtFile As String
        Dim htmFile As String
        Dim fl0 As String() = Directory.GetFiles(TextBox4.Text, "*.txt") 'フォルダ内の全txtファイル一覧を取得
        For Each txtFile In fl0
            Dim fileName As String = txtFile.Remove(0, folderLength)
            ListBox1.Items.Add(fileName) 'リストボックスへtxtファイルのファイル名のみを追加
            If fileName = lastTemplate Then
                ' Setting SelectedItem raises SelectedValueChanged, so the preview of the previous
                ' template is built during Load.
                ListBox1.SelectedItem = fileName  '前回選択されていたテンプレートを選択状態にする
            End If
        Next
        ' A three-letter extension pattern also matches longer extensions, so .html files are
        ' listed here too and take the non-txt preview branch.
        Dim fl1 As String() = Directory.GetFiles(TextBox4.Text, "*.htm") 'フォルダ内の全htmファイル一覧を取得
        For Each htmFile In fl1
            Dim fileName As String = htmFile.Remove(0, folderLength)
            ListBox1.Items.Add(fileName) 'リストボックスへhtmファイルのファイル名のみを追加
            If fileName = lastTemplate Then
                ListBox1.SelectedItem = fileName  '前回選択されていたテンプレートを選択状態にする
            End If
        Next

        ' Keeps the topmost drop window from covering this dialog; FormClosed turns it back on.
        DropForm.TopMost = False

    End Sub

    Private Sub ListBox1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedValueChanged
        Dim st As String = ""
        ' List items begin where the folder text ends, so this concatenation rebuilds the full
        ' path in both folder cases.
        Dim templateFile As String = TextBox4.Text + ListBox1.Text

        FileOpen(1, templateFile, OpenMode.Input, OpenAccess.Read)
        Do While Not EOF(1)
            Dim aa As String = LineInput(1)
            ' Lines starting with an apostrophe are left out of the preview.
            If Not aa.StartsWith("'") Then
                st += aa & vbCrLf
            End If
        Loop
        FileClose(1) 'ファイルクローズ
        ' Placeholders get fixed sample values. substitute.gif is a relative URL, so it resolves
        ' against the preview folder holding preview.html.
        st = st.Replace("{画像URL}", "substitute.gif")
        st = st.Replace("{画像幅}", "100")
        st = st.Replace("{画像高さ}", "100")

        ' A .txt template is a fragment placed between the contents of preview1.txt and
        ' preview2.txt; anything else is written alone as a whole page.
        If ListBox1.Text.EndsWith("txt") Then
            If System.IO.File.Exists(appPath & "\preview\preview1.txt") Then
                If System.IO.File.Exists(appPath & "\preview\preview2.txt") Then
                    Dim f1 As New System.IO.StreamReader(appPath & "\preview\preview1.txt")
                    Dim s1 As String = f1.ReadToEnd()
                    f1.Close()
                    Dim f2 As New System.IO.StreamReader(appPath & "\preview\preview2.txt")
                    Dim s2 As String = f2.ReadToEnd()
                    f2.Close()

                    ' CreateText followed by Close empties or creates the file, so the OpenWrite
                    ' and seek to the end below write onto an empty file rather than over old
                    ' content whose tail would remain.
                    Dim f3 As System.IO.StreamWriter = System.IO.File.CreateText(appPath & "\preview\preview.html")
                    f3.Close()
                    Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(appPath & "\preview\preview.html")
                    Dim sw As New System.IO.StreamWriter(fs)
                    sw.BaseStream.Seek(0, System.IO.SeekOrigin.End)

                    sw.WriteLine(s1)
                    sw.WriteLine(st)
                    sw.WriteLine(s2)
                    sw.Flush()
                    sw.Close()

                    If File.Exists(appPath & "\preview\preview.html") = True Then
                        WebBrowser1.Url = New System.Uri(appPath & "\preview\preview.html")
                    Else
                        System.Windows.Forms.MessageBox.Show("プレビューに必要なファイルがありません", "注意")
                    End If
                Else
                    System.Windows.Forms.MessageBox.Show(appPath & "\preview\preview2.txtががありません" & vbCr & "ファイル構成を確認してください", "注意")
                End If
            Else
                System.Windows.Forms.MessageBox.Show(appPath & "\preview\preview1.txtががありません" & vbCr & "ファイル構成を確認してください", "注意")
            End If

        Else
            Dim f3 As System.IO.StreamWriter = System.IO.File.CreateText(appPath & "\preview\preview.html")
            f3.Close()
            Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(appPath & "\preview\preview.html")
            Dim sw As New System.IO.StreamWriter(fs)
            sw.BaseStream.Seek(0, System.IO.SeekOrigin.End)

            sw.WriteLine(st)
            sw.Flush()
            sw.Close()

            If File.Exists(appPath & "\preview\preview.html") = True Then
                WebBrowser1.Url = New System.Uri(appPath & "\preview\preview.html")
            Else
                System.Windows.Forms.MessageBox.Show("プレビューに必要なファイルがありません", "注意")
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedItem Is Nothing Then
            MessageBox.Show("リストからテンプレートファイルを選択してください", "アマザー")
        Else
            MainForm._templatePath = TextBox4.Text + ListBox1.Text '選択されたファイルを送る
            My.Settings.templatePath = TextBox4.Text + ListBox1.Text

            ' In the fallback folder case the name already starts with a backslash, giving
            ' "...\\a.txt"; Load's Remove(0, 4) then leaves "\a.txt", which matches the list items
            ' there.
            MainForm.TextBox27.Text = "...\" & ListBox1.Text
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If (System.IO.Directory.Exists(TextBox4.Text)) Then
            ' Starting a folder path opens it in the shell's file browser.
            System.Diagnostics.Process.Start(TextBox4.Text)
        Else
            MessageBox.Show("テンプレートフォルダがありません" & vbCrLf & "アマザーのファイル構成を見直してみてください", "アマザー")
        End If
    End Sub

    Private Sub SelectTemplateForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        DropForm.TopMost = True

        My.Settings.sizeForm4 = Me.Size
        ListBox1.Items.Clear()
    End Sub
End Class
