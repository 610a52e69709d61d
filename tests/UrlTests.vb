''' <summary>J3: the code taken from a URL, by hand, from the URL menu and on a drop.</summary>
Public Class UrlTests
    Inherits ProgramTest

    ''' <summary>
    ''' Each test gets a new instance, so the base constructor has already reset the settings and
    ''' the Ui state before this turns the setting off; a test that needs it on sets it again in its
    ''' own body.
    ''' </summary>
    Public Sub New()
        ' No fetch follows a found code here; the fetch has its own tests.
        Global.Amazer.My.Settings.check1 = False
    End Sub

    ''' <summary>
    ''' Every URL form listed must give the same code, both as the return value and in TextBox1,
    ''' with no box shown.
    ''' </summary>
    <Theory>
    <InlineData("http://www.amazon.co.jp/dp/4101010013/ref=sr_1_1")>
    <InlineData("http://www.amazon.co.jp/exec/obidos/ASIN/4101010013/tester-22/ref=nosim/")>
    <InlineData("http://www.amazon.co.jp/gp/product/4101010013?ie=UTF8")>
    <InlineData("http://www.amazon.co.jp/gp/product/images/4101010013/ref=dp_image_0")>
    <InlineData("http://www.amazon.co.jp/%E3%81%93/dp/4101010013")>
    <InlineData("http://www.amazon.co.jp/gp/pdp/detail/4101010013/ref=x")>
    <InlineData("http://www.amazon.co.jp/o/offer-listing/4101010013/ref=x")>
    <InlineData("http://www.amazon.co.jp/gp/aw/d.html?ASIN=4101010013")>
    <InlineData("http://ec1.images-jp.amazon.com/images/P/4101010013.09.MZZZZZZZ.jpg")>
    <InlineData("http://d.hatena.ne.jp/asin/4101010013")>
    Public Sub CodeIsTakenFromEachUrlForm(ByVal url As String)
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   Assert.Equal("4101010013", main.ExtractAsinFromUrl(url))
                   Assert.Equal("4101010013", main.TextBox1.Text)
               End Sub)
        ' This is checked after Run returns because the boxes are answered and recorded by the
        ' timer on the UI thread; an empty list means no refusal appeared.
        Assert.Empty(Ui.Shown)
    End Sub

    <Theory>
    <InlineData("http://www.example.com/dp/4101010013", "違います")>
    <InlineData("http://www.amazon.co.jp/gp/help/", "ISBN/ASINコードが含まれていません")>
    Public Sub OtherUrlsAreRefusedWithAMessage(ByVal url As String, ByVal caption As String)
        ' A refused URL returns an empty string.
        Ui.Run(Sub() Assert.Equal("", Start().ExtractAsinFromUrl(url)))
        ' Single throws unless exactly one box was answered; entries are "caption|text", so adding
        ' the bar makes the match cover the whole caption.
        Assert.StartsWith(caption & "|", Ui.Shown.Single())
    End Sub

    <Fact>
    Public Sub UrlsDroppedOnTheWindowOrTheTagBoxGiveTheCode()
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   ' OnDragDrop is protected, so Ui.Raise calls it by reflection.
                   Ui.Raise(main, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "http://www.amazon.co.jp/dp/4101010013/"), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
                   Assert.Equal("4101010013", main.TextBox1.Text)
                   ' This drop carries a different code, so the assertion shows that the tag box
                   ' replaced the earlier text.
                   Ui.Raise(main.RichTextBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "http://www.amazon.co.jp/dp/B00005R23Y/"), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
                   Assert.Equal("B00005R23Y", main.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FilesDroppedOnTheWindowTheTagBoxOrTheDropWindowAreRefusedWithAMessage()
        ' One DragEventArgs is reused for all three drops; it holds only a FileDrop list and no
        ' text.
        Dim dropped As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {"/tmp/a.txt"}), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link)
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   Ui.Raise(main, "OnDragDrop", dropped)
                   Ui.Raise(main.RichTextBox1, "OnDragDrop", dropped)
                   Ui.Raise(Global.Amazer.My.MyProject.Forms.DropForm, "OnDragDrop", dropped)
               End Sub)
        ' Cutting each entry at its first bar leaves only the captions, so the three drops must
        ' give three refusal boxes in this order.
        Assert.Equal({"違います", "違います", "違います"}, Ui.Shown.Select(Function(box) box.Substring(0, box.IndexOf("|"))).ToArray())
    End Sub

    <Fact>
    Public Sub UrlMenuOffersTheClipboardAndFetchesWhenContinuousSearchIsOn()
        Global.Amazer.My.Settings.check1 = True
        Global.Amazer.My.Settings.awsAccesskey = "[default]"
        ' One empty answer is queued for an InputBox opened during the run.
        Ui.Answers.Enqueue("")
        Ui.Run(Sub()
                   Dim main As MainForm = Start()
                   ' Setting the clipboard needs an STA thread, which Ui.Run provides.
                   Clipboard.SetText("http://www.amazon.co.jp/dp/4101010013")
                   main.URLUToolStripMenuItem.PerformClick()
                   Assert.Equal("4101010013", main.TextBox1.Text)
               End Sub)
        ' The key check in the fetch answers, so the fetch was started.
        Assert.StartsWith("注意|情報の取得にはアクセスキーID", Ui.Shown.Last())
    End Sub
End Class
