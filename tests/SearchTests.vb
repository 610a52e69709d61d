''' <summary>J10: keyword search by genre.</summary>
Public Class SearchTests
    Inherits ProgramTest

    <Fact>
    Public Sub EnterSearchesTheGenreInTheProgramsOwnBrowser()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.TextBox14.Text = "夏目 漱石"
                   main.ComboBox1.SelectedIndex = 2
                   ' Index 2 searches books: the keyword is UTF-8 percent-encoded with the space
                   ' as %20, and the genre, tag and campaign parameters follow it.
                   Assert.Equal("http://www.amazon.co.jp/gp/search?ie=UTF8&keywords=%E5%A4%8F%E7%9B%AE%20%E6%BC%B1%E7%9F%B3&tag=YOUR_ASSOCIATE_TAG-22&index=stripbooks&linkCode=ur2&camp=247&creative=1211", main.BuildSearchUrl())
                   Ui.Press(main.TextBox14, ChrW(13))
                   Assert.True(Global.Amazer.My.MyProject.Forms.FormAmBrowser.Visible)
                   ' The browser window opens at the size kept in sizeForm5.
                   Assert.Equal(Global.Amazer.My.Settings.sizeForm5, Global.Amazer.My.MyProject.Forms.FormAmBrowser.Size)
               End Sub)
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub ThePlaceholderGenreSearchesAllAndAnEmptyKeywordIsRefused()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.TextBox14.Text = "x"
                   ' With no genre chosen, the combo box stays at index 1, which searches all
                   ' genres (blended).
                   Assert.Contains("&index=blended&", main.BuildSearchUrl())
                   Assert.Equal(1, main.ComboBox1.SelectedIndex)
                   main.TextBox14.Text = ""
                   ' Enter with an empty keyword opens no browser and shows one warning.
                   Ui.Press(main.ComboBox1, ChrW(13))
                   Assert.False(Global.Amazer.My.MyProject.Forms.FormAmBrowser.Visible)
               End Sub)
        Assert.StartsWith("キーワードが指定されていません|", Ui.Shown.Single())
    End Sub
End Class
