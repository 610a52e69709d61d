<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>J1 start and settings, J15 the tag box menu, J16 exit.</summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStartAsksForTheIdAndKeysAndKeepsThem()
        ' Resetting the settings makes this a first start: the three prompts take the associate
        ' ID, the access key ID and the secret key from the queued answers, in that order.
        Global.Amazer.My.Settings.Reset()
        Ui.Answers.Enqueue("tester-22")
        Ui.Answers.Enqueue("AKIDTEST")
        Ui.Answers.Enqueue("SECRETTEST")
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   Assert.Equal("tester-22", main.TextBox2.Text)
                   ' With no template stored, the shipped sample template is expected, shown as
                   ' '...' followed by its file name.
                   Assert.EndsWith("\templates\sample_template.txt", main._templatePath)
                   Assert.Equal("...\sample_template.txt", main.TextBox27.Text)
                   Assert.True(main.RadioButton2.Checked)
               End Sub)
        ' Each of the three prompts counts as one shown box.
        Assert.Equal(3, Ui.Shown.Count)
        Assert.Equal("tester-22", Global.Amazer.My.Settings.amazonID)
        Assert.Equal("AKIDTEST", Global.Amazer.My.Settings.awsAccesskey)
        Assert.Equal("SECRETTEST", Global.Amazer.My.Settings.awsSecretkey)
    End Sub

    <Fact>
    Public Sub AnEmptySecretKeyResetsTheKeyPair()
        Global.Amazer.My.Settings.awsAccesskey = "[default]"
        Ui.Answers.Enqueue("AKIDTEST")
        ' An empty secret key should put both keys back to '[default]' and end with a message
        ' saying that the access key ID is reset too.
        Ui.Answers.Enqueue("")
        Ui.Run(Sub() Start())
        Assert.Equal("[default]", Global.Amazer.My.Settings.awsAccesskey)
        Assert.Equal("[default]", Global.Amazer.My.Settings.awsSecretkey)
        Assert.StartsWith("一旦アクセスキーIDもリセットします|", Ui.Shown.Last())
    End Sub

    <Fact>
    Public Sub StoredSettingsAreLoadedWithoutPrompts()
        ' Stored settings are applied without prompts: imageSize 3 selects RadioButton3, and the
        ' template path is shown as its file name after '...'.
        Global.Amazer.My.Settings.imageSize = 3
        Global.Amazer.My.Settings.templatePath = "C:\t\book.txt"
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   Assert.True(main.RadioButton3.Checked)
                   Assert.Equal(3, main._imageSize)
                   Assert.Equal("C:\t\book.txt", main._templatePath)
                   Assert.Equal("...\book.txt", main.TextBox27.Text)
               End Sub)
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub SelectAllSelectsTheWholeTag()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.RichTextBox1.Text = "<a href=""x"">タグ</a>"
                   main.AllSeleAToolStripMenuItem.PerformClick()
                   Assert.Equal(main.RichTextBox1.Text, main.RichTextBox1.SelectedText)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitStoresImageSizeAndDropWindowState()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   ' RadioButton4 and the open drop window should be stored on exit as imageSize 0
                   ' and DropCheck True.
                   main.RadioButton4.Checked = True
                   main.DropCheckToolStripMenuItem.PerformClick()
                   Assert.True(Global.Amazer.My.MyProject.Forms.DropForm.Visible)
                   main.ExitXToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
               End Sub)
        Assert.Equal(CByte(0), Global.Amazer.My.Settings.imageSize)
        Assert.True(Global.Amazer.My.Settings.DropCheck)
    End Sub
End Class
