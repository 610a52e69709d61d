Imports System.IO

''' <summary>J2 fetch through the API stand-in, J4 a code handed to the running window, J11 the drop window, J13 the version check.</summary>
Public Class FetchTests
    Inherits ProgramTest

    ''' <summary>
    ''' Formats a yen amount with the current culture's currency format, so these expected values
    ''' follow the culture the tests run under.
    ''' </summary>
    Private Shared Function Yen(ByVal amount As Integer) As String
        Return amount.ToString("C")
    End Function

    <Fact>
    Public Sub BookByIsbnFillsTheFields()
        Ui.Run(Sub()
                   ' The ISBN-13 with a leading space and hyphens should come back as the ISBN-10
                   ' 4101010013: after the prefix 978, the digits 410101001 weighted 10 down to 2
                   ' sum to 63, 63 mod 11 is 8, and 11 − 8 gives the check digit 3.
                   Dim main As MainForm = Fetch(" 978-4-10-101001-4")
                   Assert.Equal("4101010013", main.TextBox1.Text)
                   Assert.Equal("4101010013", main._asinCode)
                   Assert.Equal("こころ (新潮文庫)", main.TextBox4.Text)
                   Assert.Equal("夏目 漱石 , 他", main.TextBox5.Text)
                   Assert.Equal("著", main.TextBox6.Text)
                   Assert.Equal("新潮社", main.TextBox12.Text)
                   Assert.Equal("出版社", main.TextBox13.Text)
                   Assert.Equal("-", main.TextBox16.Text)
                   Assert.Equal("Book", main.TextBox24.Text)
                   Assert.Equal("文庫", main.TextBox7.Text)
                   ' List price and price are both 506, so the discount and discount rate
                   ' (TextBox21, TextBox20) are expected as '-' rather than zero.
                   Assert.Equal(Yen(506), main.TextBox8.Text)
                   Assert.Equal(Yen(506), main.TextBox22.Text)
                   Assert.Equal("-", main.TextBox21.Text)
                   Assert.Equal("-", main.TextBox20.Text)
                   Assert.Equal(Yen(1), main.TextBox29.Text)
                   ' The points follow from the 1% rate: 506 × 1% = 5.06, shown as 5pt.
                   Assert.Equal("5pt", main.TextBox3.Text)
                   Assert.Equal("1%", main.TextBox11.Text)
                   Assert.Equal("2004/03/01", main.TextBox9.Text)
                   Assert.Equal("通常24時間以内に発送", main.TextBox28.Text)
                   ' The link and image URL carry the associate ID tester-22, and the image has
                   ' the _SL160_ size suffix with 111 by 160 as its width and height.
                   Assert.Equal("http://www.amazon.co.jp/exec/obidos/ASIN/4101010013/tester-22/ref=nosim/", main.TextBox10.Text)
                   Assert.Equal("http://ecx.images-amazon.com/images/I/41KOKORO1L._SL160_.jpg", main.TextBox17.Text)
                   Assert.Equal("111", main.TextBox18.Text)
                   Assert.Equal("160", main.TextBox19.Text)
               End Sub)
        ' No message box may appear during the whole fetch.
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub DvdShowsDirectorRegionStudioAndDiscount()
        Global.Amazer.My.Settings.stock = 1
        ' Format is set, so the title is expected with the bracketed formats appended; the
        ' drop-window test leaves it unset and expects the bare title.
        Global.Amazer.My.Settings.Format = True
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.TextBox1.Text = "b00005r23y"
                   ' Pressing Enter (character 13) in the code box starts the fetch, and the
                   ' lowercase code is accepted.
                   Ui.Press(main.TextBox1, ChrW(13))
                   Assert.Equal("七人の侍 [白黒] [ドルビー]", main.TextBox4.Text)
                   Assert.Equal("黒澤 明", main.TextBox5.Text)
                   Assert.Equal("監督", main.TextBox6.Text)
                   Assert.Equal("リージョン2", main.TextBox7.Text)
                   Assert.Equal("東宝", main.TextBox12.Text)
                   Assert.Equal("発売元", main.TextBox13.Text)
                   Assert.Equal(Yen(4935), main.TextBox8.Text)
                   Assert.Equal(Yen(3480), main.TextBox22.Text)
                   ' Discount 4935 − 3480 = 1455, and 1455 / 4935 ≈ 29.5%, shown as 29%.
                   Assert.Equal(Yen(1455), main.TextBox21.Text)
                   Assert.Equal("29%", main.TextBox20.Text)
                   Assert.Equal(Yen(2500), main.TextBox29.Text)
                   Assert.Equal("1%", main.TextBox11.Text)
                   Assert.Equal("通常1～2日以内に発送します。", main.TextBox28.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CdShowsCreatorsCreditsAndLabel()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.TextBox1.Text = "B00008KX8O"
                   ' Here the fetch starts from the menu item rather than from the button or
                   ' Enter.
                   main.DataDToolStripMenuItem.PerformClick()
                   Assert.Equal("佐藤 一郎 , 他", main.TextBox5.Text)
                   Assert.Equal("作曲", main.TextBox6.Text)
                   ' TextBox16 holds every credited name with its role, while TextBox5 shortens
                   ' the same list to the first name followed by ', 他'.
                   Assert.Equal("佐藤 一郎(作曲) , 高橋 二郎(作曲) , 田中 三郎(作・編曲) , 伊藤 四郎", main.TextBox16.Text)
                   Assert.Equal("日本コロムビア", main.TextBox12.Text)
                   Assert.Equal("レーベル", main.TextBox13.Text)
                   Assert.Equal("CD", main.TextBox7.Text)
                   ' TextBox8 is compared with a fixed '￥ 2,700' rather than with Yen, so this
                   ' field is expected in that form whatever the culture; TextBox22 still follows
                   ' Yen.
                   Assert.Equal("￥ 2,700", main.TextBox8.Text)
                   Assert.Equal(Yen(2700), main.TextBox22.Text)
                   Assert.Equal(Yen(1800), main.TextBox29.Text)
                   Assert.Equal("-", main.TextBox3.Text)
                   Assert.Equal("出品者から通常2営業日以内に発送します。", main.TextBox28.Text)
                   main.Button8.PerformClick()
               End Sub)
        ' Button8 shows the credits in a message box titled クレジット情報, and that is the only message
        ' of the test.
        Assert.Equal("クレジット情報|佐藤 一郎(作曲) , 高橋 二郎(作曲) , 田中 三郎(作・編曲) , 伊藤 四郎", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub LinksOpenInTheConfiguredBrowserAndTheCodeLabelCopiesTheCode()
        ' BrowserPath 'true' names the Unix command that exits at once, so opening a link starts a
        ' process that does nothing.
        Global.Amazer.My.Settings.Browser = "user"
        Global.Amazer.My.Settings.BrowserPath = "true"
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   ' Pressed before any fetch, Button4 has no URL and gives the one expected
                   ' warning; after the fetch, neither Button4 nor Button5 may show a message.
                   main.Button4.PerformClick()
                   main.TextBox1.Text = "4101010013"
                   main.Button1.PerformClick()
                   main.Button4.PerformClick()
                   main.Button5.PerformClick()
                   ' The double-click is raised by calling the label's OnMouseDoubleClick with a
                   ' left-button, two-click event, and it should copy the current code to the
                   ' clipboard.
                   Ui.Raise(main.Label1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                   Assert.Equal("4101010013", Clipboard.GetText())
               End Sub)
        Assert.Equal("注意|URLがありません", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub ItemWithoutImageOrPricesShowsTheMarkers()
        Ui.Run(Sub()
                   ' For this code, every image, price and date field is expected to hold a marker
                   ' ('-', '×' or a ※ note) instead of a value, and the credits button reports
                   ' that there are none.
                   Dim main As MainForm = Fetch("B0009Q0VRM")
                   Assert.Equal("木工房", main.TextBox5.Text)
                   Assert.Equal("メーカー", main.TextBox6.Text)
                   Assert.Equal("発売元", main.TextBox13.Text)
                   Assert.Equal("-", main.TextBox9.Text)
                   Assert.Equal("※ 画像データはありませんでした", main.TextBox17.Text)
                   Assert.Equal("×", main.TextBox18.Text)
                   Assert.Equal("-", main.TextBox8.Text)
                   Assert.Equal("-", main.TextBox22.Text)
                   Assert.Equal("-", main.TextBox11.Text)
                   Assert.Equal("在庫情報なし。", main.TextBox28.Text)
                   main.Button8.PerformClick()
               End Sub)
        Assert.Equal("クレジット情報|クレジット情報はありません", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub PreorderWithoutOffersPriceTakesTheListPrice()
        Global.Amazer.My.Settings.stock = 1
        Ui.Run(Sub()
                   Dim main As MainForm = Fetch("B0DZ9QJ5KL")
                   Assert.Equal("ゲーム社", main.TextBox5.Text)
                   Assert.Equal("製造・開発", main.TextBox6.Text)
                   Assert.Equal("メーカー", main.TextBox13.Text)
                   ' With no offer price, the list price 7678 fills both price fields and the
                   ' points come from it: 7678 × 1% = 76.78, shown as 77pt.
                   Assert.Equal("￥ 7,678", main.TextBox8.Text)
                   Assert.Equal("￥ 7,678", main.TextBox22.Text)
                   Assert.Equal("-", main.TextBox21.Text)
                   Assert.Equal("77pt", main.TextBox3.Text)
                   Assert.Equal("1%", main.TextBox11.Text)
                   Assert.Equal("ただいま予約受付中です。", main.TextBox28.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsChooseUnitsUrlAndImage()
        ' YenPercent 0 drops the units from numbers, URLType 1 gives the short /dp/ link with
        ' ?tag=, and imageSize 3 gives the image URL without a size suffix.
        Global.Amazer.My.Settings.YenPercent = 0
        Global.Amazer.My.Settings.URLType = 1
        Global.Amazer.My.Settings.imageSize = 3
        Global.Amazer.My.Settings.imageConfig = True
        Ui.Run(Sub()
                   Dim main As MainForm = Fetch("B00005R23Y")
                   Assert.Equal("4,935", main.TextBox8.Text)
                   Assert.Equal("1,455", main.TextBox21.Text)
                   Assert.Equal("29", main.TextBox20.Text)
                   ' Without units the points are a bare 35: 3480 × 1% = 34.8, rounded to the
                   ' nearest whole point.
                   Assert.Equal("35", main.TextBox3.Text)
                   Assert.Equal("1", main.TextBox11.Text)
                   Assert.Equal("http://www.amazon.co.jp/dp/B00005R23Y?tag=tester-22", main.TextBox10.Text)
                   Assert.Equal("http://ecx.images-amazon.com/images/I/51SAMURAI7L.jpg", main.TextBox17.Text)
                   Assert.Equal("353", main.TextBox18.Text)
                   ' Each image radio button is checked and the fetch is repeated: RadioButton1
                   ' adds the _SL200_ suffix and RadioButton4 skips the image.
                   main.RadioButton1.Checked = True
                   main.Button1.PerformClick()
                   Assert.Equal("http://ecx.images-amazon.com/images/I/51SAMURAI7L._SL200_.jpg", main.TextBox17.Text)
                   main.RadioButton4.Checked = True
                   main.Button1.PerformClick()
                   Assert.Equal("※ 画像情報は取得しませんでした", main.TextBox17.Text)
                   main.RadioButton2.Checked = True
                   ' With the associate ID emptied, the image is refused and the link keeps an
                   ' empty segment where the ID was, which gives '//' before ref=nosim.
                   main.TextBox2.Text = ""
                   main.Button1.PerformClick()
                   Assert.Equal("※ アソシエイトIDが無いと画像を利用できません", main.TextBox17.Text)
                   Assert.Equal("http://www.amazon.co.jp/exec/obidos/ASIN/B00005R23Y//ref=nosim/", main.TextBox10.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData("", "注意|ASINコードを入力してください")>
    <InlineData("41010100", "注意|ISBN/ASINコードは10桁か13桁の英数字です")>
    <InlineData("B000000000", "amazonからのメッセージ|B000000000 is not a valid value for ItemId.")>
    Public Sub BadCodesAreRefused(ByVal code As String, ByVal message As String)
        ' Fetch runs even for the empty and too-short codes; Button3 is then pressed to generate a
        ' tag with nothing loaded.
        Ui.Run(Sub()
                   Dim main As MainForm = Fetch(code)
                   main.Button3.PerformClick()
               End Sub)
        ' The first message is the code's own refusal (empty, 8 characters instead of 10 or 13, or
        ' the server's unknown-ItemId error), and the second is the tag button's complaint that no
        ' data is loaded.
        Assert.StartsWith(message, Ui.Shown(0))
        Assert.StartsWith("注意|データが読み込まれていません", Ui.Shown(1))
    End Sub

    <Fact>
    Public Sub AWrongSecretKeyIsRefusedByTheServer()
        ' The server checks the signature with its own secret, so a request signed with this key
        ' is refused, and the program should report exactly one connection error.
        Global.Amazer.My.Settings.awsSecretkey = "WRONG"
        Ui.Run(Sub() Fetch("4101010013"))
        Assert.StartsWith("接続エラー|Amazonからデータを受信できませんでした", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub ACodeHandedToTheRunningWindowIsFetched()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   ' Simulates a second launch that passes /asin= with a hyphenated ISBN-10; the
                   ' True argument asks for the first instance to be brought to the foreground.
                   Dim args As New ApplicationServices.StartupNextInstanceEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({"/asin=4-10-101001-3"}), True)
                   ' OnStartupNextInstance is not public, so it is looked up and invoked through
                   ' reflection on the running application object.
                   Global.Amazer.My.MyProject.Application.GetType().GetMethod("OnStartupNextInstance", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Global.Amazer.My.MyProject.Application, New Object() {args})
                   Assert.Equal("こころ (新潮文庫)", main.TextBox4.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterInTheDropWindowMakesTheMainWindowFetch()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.DropCheckToolStripMenuItem.PerformClick()
                   Dim drop As DropForm = Global.Amazer.My.MyProject.Forms.DropForm
                   drop.TextBox1.Text = "http://www.amazon.co.jp/dp/B00005R23Y/ref=x"
                   ' Enter in the drop box should reduce the pasted product URL to its ASIN and
                   ' make the main window fetch it.
                   Ui.Raise(drop.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("B00005R23Y", drop.TextBox1.Text)
                   Assert.Equal("七人の侍", main.TextBox4.Text)
                   drop.TextBox1.Text = "4101010013"
                   Ui.Raise(drop.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("こころ (新潮文庫)", main.TextBox4.Text)
               End Sub)
        Assert.Empty(Ui.Shown)
    End Sub

    <Fact>
    Public Sub DropWindowClosesOnF5AndItsCloseButtonEndsTheProgramWhenAlwaysShown()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   main.DropCheckToolStripMenuItem.PerformClick()
                   ' F5 in the drop box should close it and clear both the menu check and the
                   ' DropCheck setting.
                   Ui.Raise(Global.Amazer.My.MyProject.Forms.DropForm.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.F5))
                   Assert.False(main.DropCheckToolStripMenuItem.Checked)
                   Assert.False(Global.Amazer.My.Settings.DropCheck)
                   Global.Amazer.My.Settings.alwaysDrop = True
                   main.DropCheckToolStripMenuItem.PerformClick()
                   ' With alwaysDrop set, the drop window's close button should dispose the main
                   ' window as well, which ends the program.
                   Global.Amazer.My.MyProject.Forms.DropForm.Button1.PerformClick()
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub VersionCheckReportsTheNewerVersion()
        ' The version window is modal, so OnDialog receives it while it is shown: it checks the
        ' installed version text, follows the link that fetches newversion.txt, and closes the
        ' window with Button1.
        Ui.OnDialog = Sub(version)
                          Dim form As VersionForm = DirectCast(version, VersionForm)
                          Assert.Equal("バージョンは 1.0.0 です", form.Label1.Text)
                          Ui.Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
                          form.Button1.PerformClick()
                      End Sub
        Ui.Run(Sub() Start().VersionAToolStripMenuItem.PerformClick())
        ' The newer version read from the served file is expected in the title of the single
        ' message.
        Assert.StartsWith("1.0.1がリリースされています|新バージョンがリリースされているようです", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub AVersionCheckAnsweredByAnErrorPageReportsTheFailure()
        ' The file served for the version check lies beside the server's assembly; its content is
        ' saved here and written back in Finally, so later tests see it even if this one fails.
        Dim served As String = Path.Combine(Path.GetDirectoryName(GetType(ApiStub.ApiServer).Assembly.Location), "newversion.txt")
        Dim newest As String = File.ReadAllText(served)
        File.WriteAllText(served, "<html>Service Unavailable</html>")
        Try
            Ui.OnDialog = Sub(version)
                              Dim form As VersionForm = DirectCast(version, VersionForm)
                              Ui.Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
                              form.Close()
                          End Sub
            Ui.Run(Sub() Start().VersionAToolStripMenuItem.PerformClick())
        Finally
            File.WriteAllText(served, newest)
        End Try
        ' An HTML error page in place of the version text should give a connection-error message
        ' rather than a version.
        Assert.StartsWith("接続エラー|新バージョンの情報を受信できませんでした", Ui.Shown.Single())
    End Sub
End Class
