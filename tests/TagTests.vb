Imports System.IO

''' <summary>J5 tag, J6 preview, J7 copy, J9 templates, J12 settings, J14 read-me, with the files the program ships.</summary>
Public Class TagTests
    Inherits ProgramTest

    ''' <summary>
    ''' The folder of the program's assembly, where the shipped templates, the preview files and
    ''' Readme.txt are expected.
    ''' </summary>
    Private Shared ReadOnly folder As String = Path.GetDirectoryName(GetType(MainForm).Assembly.Location)

    ''' <summary>
    ''' Fetches the code, then presses Button3 to generate the tag into RichTextBox1.
    ''' </summary>
    Private Shared Function Tag(ByVal code As String) As MainForm
        Dim main As MainForm = Fetch(code)
        main.Button3.PerformClick()
        Return main
    End Function

    <Fact>
    Public Sub TagFromTheShippedTemplateFillsEveryPlaceholder()
        Ui.Run(Sub()
                   Dim text As String = Tag("4101010013").RichTextBox1.Text
                   ' Neither '{' nor "' " may remain, so every placeholder of the shipped template
                   ' is expected to be replaced.
                   Assert.DoesNotContain("{", text)
                   Assert.DoesNotContain("' ", text)
                   Assert.Contains("<a href=""http://www.amazon.co.jp/exec/obidos/ASIN/4101010013/tester-22/ref=nosim/"" target=""_blank"">こころ (新潮文庫)</a><br />", text)
                   Assert.Contains("<img src=""http://ecx.images-amazon.com/images/I/41KOKORO1L._SL160_.jpg"" width=""111"" height=""160""", text)
                   Assert.Contains("夏目 漱石 , 他(著)<br />", text)
                   ' The list price equals the price (506), so the discount after 割引： is left
                   ' empty.
                   Assert.Contains("定価：" & (506).ToString("C") & "　価格：" & (506).ToString("C") & "　割引： <br />", text)
                   Assert.Contains("クレジット：夏目 漱石 , 他(著)<br />", text)
                   ' The EAN is the ISBN-13 form: 978 plus 410101001, with check digit 4, because
                   ' the digits weighted alternately 1 and 3 sum to 56 and 10 − 6 = 4.
                   Assert.Contains("ISBN/ASIN：4101010013　EAN：9784101010014<br />", text)
                   ' The tag should carry today's date.
                   Assert.Contains(Date.Now.ToString("yyyy/MM/dd"), text)
               End Sub)
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub OptionsChangeTheTag()
        ' With creditBRCheck set, the credit, cast and artist lists are expected to be broken with
        ' <br /> instead of ' , '.
        Global.Amazer.My.Settings.creditBRCheck = True
        Ui.Run(Sub()
                   Dim text As String = Tag("B00005R23Y").RichTextBox1.Text
                   ' With the default display options, the list price is struck through and the
                   ' price, discount and rate are coloured #990000; 4935 − 3480 = 1455, and 1455 /
                   ' 4935 gives 29%.
                   Assert.Contains("定価：<s>" & (4935).ToString("C") & "</s>　価格：<font color=""#990000"">" & (3480).ToString("C") & "</font>　割引：<font color=""#990000"">" & (1455).ToString("C") & "</font> <font color=""#990000"">29%</font>", text)
                   Assert.Contains("出演：三船 敏郎<br />志村 喬<br />木村 功<br />", text)
                   text = Tag("B00008KX8O").RichTextBox1.Text
                   Assert.Contains("クレジット：佐藤 一郎(作曲)<br />高橋 二郎(作曲)<br />田中 三郎(作・編曲)<br />伊藤 四郎<br />", text)
                   Assert.Contains("アーティスト：山田 太郎<br />鈴木 花子<br />", text)
                   ' Track lists are numbered per disc, and each disc is introduced by its own
                   ' heading.
                   Assert.Contains("曲目：ディスク 1<br />1.はじまりの歌<br />2. 海の歌<br />ディスク 2<br />1.山の歌<br />2. おわりの歌<br />", text)
                   ' An item without an image leaves src, width and height empty.
                   Assert.Contains("<img src="""" width="""" height=""""", Tag("B0009Q0VRM").RichTextBox1.Text)
               End Sub)
        ' With disS and disFC set to False, the strike-through and the colour go away; noImage
        ' puts noimage_m.gif at 100 by 160 in place of the missing image.
        Global.Amazer.My.Settings.disS = False
        Global.Amazer.My.Settings.disFC = False
        Global.Amazer.My.Settings.noImage = True
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.LoadSettings()
                   Assert.Contains("定価：" & (4935).ToString("C") & "　価格：" & (3480).ToString("C") & "　割引：" & (1455).ToString("C") & " 29%", Tag("B00005R23Y").RichTextBox1.Text)
                   Assert.Contains("<img src=""noimage_m.gif"" width=""100"" height=""160""", Tag("B0009Q0VRM").RichTextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FetchGeneratesPreviewsAndCopiesWhenChained()
        ' With check2, afterTag and check3 set, one fetch should also generate the tag, write the
        ' preview and copy the tag, showing a single confirmation.
        Global.Amazer.My.Settings.check2 = True
        Global.Amazer.My.Settings.afterTag = True
        Global.Amazer.My.Settings.check3 = True
        Global.Amazer.My.Settings.Browser = "user"
        Global.Amazer.My.Settings.BrowserPath = "true"
        ' preview.html is deleted first so that the comparison can only pass on a freshly written
        ' file.
        File.Delete(Path.Combine(folder, "preview", "preview.html"))
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.TextBox1.Text = "4101010013"
                   main.Button1.PerformClick()
                   Dim text As String = main.RichTextBox1.Text
                   Assert.Contains("こころ (新潮文庫)", text)
                   ' The preview file is preview1.txt, the tag and preview2.txt joined together,
                   ' followed by one line break.
                   Assert.Equal(File.ReadAllText(Path.Combine(folder, "preview", "preview1.txt")) & text & File.ReadAllText(Path.Combine(folder, "preview", "preview2.txt")) & Environment.NewLine, File.ReadAllText(Path.Combine(folder, "preview", "preview.html")))
                   Assert.Equal(text, Clipboard.GetText())
               End Sub)
        Assert.Equal("アマザー|生成されたタグをコピーしました", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub CopyPutsThePlainTagOnTheClipboard()
        ' With copyDialogue set, copying should show no confirmation, unlike the chained copy in
        ' the previous test.
        Global.Amazer.My.Settings.copyDialogue = True
        Ui.Run(Sub()
                   Dim main As MainForm = Tag("B00008KX8O")
                   ' The clipboard is cleared first so that the assertion sees Button2's copy and
                   ' not an earlier value.
                   Clipboard.Clear()
                   main.Button2.PerformClick()
                   Assert.Equal(main.RichTextBox1.Text, Clipboard.GetText())
                   Assert.Contains("<a href=""http://www.amazon.co.jp/exec/obidos/ASIN/B00008KX8O/tester-22/ref=nosim/"" target=""_blank"">ベスト・セレクション</a>", Clipboard.GetText())
               End Sub)
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub ChooserOrFileDialogMakesTheShippedTemplateCurrent()
        ' The stored template path points at old.txt; OnDialog picks the shipped sample in the
        ' SelectTemplateForm list and confirms it with Button1.
        Global.Amazer.My.Settings.templatePath = folder & "\templates\old.txt"
        Ui.OnDialog = Sub(chooser)
                          Dim form As SelectTemplateForm = DirectCast(chooser, SelectTemplateForm)
                          form.ListBox1.SelectedItem = form.ListBox1.Items.Cast(Of String)().Single(Function(name) name.EndsWith("sample_template.txt"))
                          form.Button1.PerformClick()
                      End Sub
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.Button6.PerformClick()
                   Assert.EndsWith("sample_template.txt", main.TextBox27.Text)
                   ' The choice should be stored in the setting and in the form's field alike.
                   Assert.Equal(Global.Amazer.My.Settings.templatePath, main._templatePath)
                   ' Mono's file dialog gives a path without backslashes, which is shown whole.
                   Ui.Answers.Enqueue(Path.Combine(folder, "templates", "sample_template.txt"))
                   ' This menu item opens the file dialog, whose answer is taken from the queue.
                   main.TPSToolStripMenuItem.PerformClick()
                   Assert.Equal("..." & Path.Combine(folder, "templates", "sample_template.txt"), main.TextBox27.Text)
               End Sub)
        ' After both choices, the stored path names the existing shipped sample, and preview.html
        ' should hold the preview page title.
        Assert.True(File.Exists(Global.Amazer.My.Settings.templatePath))
        Assert.EndsWith("sample_template.txt", Global.Amazer.My.Settings.templatePath)
        Assert.Contains("<title>アマザー プレビュー</title>", File.ReadAllText(Path.Combine(folder, "preview", "preview.html")))
    End Sub

    <Fact>
    Public Sub SettingsOkAppliesToTheMainWindowAndAnExportCanBeImported()
        ' A leftover export is removed first; the first queued answer serves the export and the
        ' second names the file to import.
        File.Delete(Path.Combine(folder, "amazer-test.am"))
        Ui.Answers.Enqueue("amazer-test")
        Ui.Answers.Enqueue(Path.Combine(folder, "amazer-test.am"))
        Ui.OnDialog = Sub(dialog)
                          Dim form As SettingsForm = DirectCast(dialog, SettingsForm)
                          Assert.Equal("tester-22", form.TextBox1.Text)
                          form.TextBox1.Text = "other-22"
                          form.ComboBox6.Text = "単位を付けない"
                          ' Button4 exports the values now in the form; after they are changed,
                          ' Button3 imports that export and should bring back other-22 and the
                          ' option without units.
                          form.Button4.PerformClick()
                          form.TextBox1.Text = "changed-22"
                          form.ComboBox6.Text = "単位を付ける"
                          form.Button3.PerformClick()
                          Assert.Equal("other-22", form.TextBox1.Text)
                          Assert.Equal("単位を付けない", form.ComboBox6.Text)
                          ' Button1 applies the imported values, so the main window shows other-22
                          ' and points without a unit: '35' for 3480 × 1%.
                          form.Button1.PerformClick()
                      End Sub
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.OptionOToolStripMenuItem.PerformClick()
                   Assert.Equal("other-22", main.TextBox2.Text)
                   main.TextBox1.Text = "B00005R23Y"
                   main.Button1.PerformClick()
                   Assert.Equal("35", main.TextBox3.Text)
               End Sub)
        Assert.Equal("other-22", Global.Amazer.My.Settings.amazonID)
        Assert.Equal(CByte(0), Global.Amazer.My.Settings.YenPercent)
        ' Each shown box is 'title|text'; only the titles are compared, in the order export
        ' prompt, export done, import prompt, import done.
        Assert.Equal({"設定のエクスポート", "エクスポート完了", "インポートするファイルを選択してください", "インポート完了"}, Ui.Shown.Select(Function(box) box.Substring(0, box.IndexOf("|"))).ToArray())
        File.Delete(Path.Combine(folder, "amazer-test.am"))
    End Sub

    <Fact>
    Public Sub ImportedSettingsFillTheDialogAndOkKeepsThemAndAnEmptyBox()
        ' Fields 0 to 38 as an export writes them: an empty template path, the user's search
        ' browser, the start-up size 700x600, another key pair and image suffix.
        Dim fields As String() = {"", "2", "False", "False", "False", "False", "False", "False", "Red", "False", "False", "False", "True", "noimage_m.gif", "100", "160", "0", "100", "100", "532", "439", "user", "False", "0", "False", "1", "700", "600", "1", "0", "/usr/bin/true", "default", "", "False", "False", "IMPORTEDKEY", "IMPORTEDSECRET", "True", "_SL100_.jpg"}
        Dim file As String = Path.Combine(folder, "amazer-import.am")
        ' The file holds the associate ID followed by each field written as '(*^_^*)', its index,
        ' '&' and its value, for fields 0 to 38, then an empty field 39.
        System.IO.File.WriteAllText(file, "imported-22" & String.Concat(fields.Select(Function(f, i) "(*^_^*)" & i & "&" & f)) & "(*^_^*)39&")
        Ui.Answers.Enqueue(file)
        Ui.OnDialog = Sub(dialog)
                          Dim form As SettingsForm = DirectCast(dialog, SettingsForm)
                          form.Button3.PerformClick()
                          ' Importing fills the dialog with the size 700×600, the imported key
                          ' pair and image suffix, and 'user' shown as 指定するブラウザ.
                          Assert.Equal({"700", "600", "IMPORTEDKEY", "IMPORTEDSECRET", "_SL100_.jpg", "指定するブラウザ"}, {form.TextBox4.Text, form.TextBox5.Text, form.TextBox6.Text, form.TextBox7.Text, form.TextBox8.Text, form.ComboBox4.Text})
                          ' The emptied TextBox18 must not overwrite noImage_width, which keeps
                          ' the imported 100.
                          form.TextBox18.Text = ""
                          form.Button1.PerformClick()
                      End Sub
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.OptionOToolStripMenuItem.PerformClick()
                   ' The imported template path is empty, so only '...' is shown.
                   Assert.Equal("...", main.TextBox27.Text)
               End Sub)
        System.IO.File.Delete(file)
        Dim stored = Global.Amazer.My.Settings
        Assert.Equal({"IMPORTEDKEY", "IMPORTEDSECRET", "_SL100_.jpg", "user"}, {stored.awsAccesskey, stored.awsSecretkey, stored.imageEnd, stored.SearchBrowser})
        Assert.Equal(New Drawing.Size(700, 600), stored.sizeForm1)
        Assert.Equal(CShort(100), stored.noImage_width)
        Assert.Equal(CByte(1), stored.loadSize)
        Assert.Equal("インポート完了|設定を読み込んで適用しました", Ui.Shown.Last())
    End Sub

    <Fact>
    Public Sub SettingsPresetsAndAllChecksFillTheControlsAndCancelKeepsTheSettings()
        Ui.OnDialog = Sub(dialog)
                          Dim form As SettingsForm = DirectCast(dialog, SettingsForm)
                          ' Button5 should check CheckBox1 to CheckBox5 and leave CheckBox10 and
                          ' CheckBox11 unchecked.
                          Ui.Raise(form.Button5, "OnClick", EventArgs.Empty)
                          Assert.Equal({True, True, True, True, True, False, False}, {form.CheckBox1.Checked, form.CheckBox2.Checked, form.CheckBox3.Checked, form.CheckBox4.Checked, form.CheckBox5.Checked, form.CheckBox10.Checked, form.CheckBox11.Checked})
                          ' Choosing noimage_l.gif fills in its size, 350×560.
                          form.ComboBox2.Text = "noimage_l.gif"
                          Assert.Equal({"350", "560"}, {form.TextBox18.Text, form.TextBox19.Text})
                          form.TextBox4.Text = "1"
                          ' Button6 should replace the typed width 1 with 585 by 555.
                          Ui.Raise(form.Button6, "OnClick", EventArgs.Empty)
                          Assert.Equal({"585", "555"}, {form.TextBox4.Text, form.TextBox5.Text})
                          ' Button2 cancels, so the dialog changes neither check2 nor noImage_URL.
                          form.Button2.PerformClick()
                      End Sub
        Ui.Run(Sub() Start().OptionOToolStripMenuItem.PerformClick())
        Assert.False(Global.Amazer.My.Settings.check2)
        Assert.Equal("noimage_m.gif", Global.Amazer.My.Settings.noImage_URL)
    End Sub

    <Fact>
    Public Sub NewHtmlTemplateIsCreatedEmptyHandedToNotepadAndMadeCurrent()
        Dim created As String = Path.Combine(folder, "templates", "new-test.html")
        File.Delete(created)
        ' The stubs folder four levels above the output folder is put first on PATH, joined with
        ' ':' as on Unix, so the program launched for the new template is looked up there first.
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(folder, "..", "..", "..", "..", "stubs")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Ui.Answers.Enqueue("new-test.html")
        ' Yes answers the question of whether the new file becomes the template.
        Ui.Reply = DialogResult.Yes
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.TPNToolStripMenuItem.PerformClick()
                   Assert.Equal("...new-test.html", main.TextBox27.Text)
                   Assert.Equal(folder & "\templates\new-test.html", main._templatePath)
               End Sub)
        ' The new template should be created empty.
        Assert.Equal(0, New FileInfo(created).Length)
        Assert.StartsWith("設定|新規作成するファイルをテンプレートに設定しますか？", Ui.Shown.Last())
        File.Delete(created)
    End Sub

    <Fact>
    Public Sub ReadmeIsFoundBesideTheProgram()
        ' Readme.txt must ship beside the program for the menu item to open it.
        Assert.True(File.Exists(Path.Combine(folder, "Readme.txt")))
        Ui.Run(Sub()
                   Try
                       Start().ReadmeTToolStripMenuItem.PerformClick()
                   Catch ex As ComponentModel.Win32Exception
                       ' Mono here can't open a document in its desktop application; the file was handed over.
                   End Try
               End Sub)
        ' Opening the read-me may show no message box.
        Assert.Empty(Ui.Shown)
    End Sub
End Class
