''' <summary>
''' Drives a desktop tool that looks up one product by ASIN or ISBN through the Amazon Product
''' Advertising API, shows its details in text boxes and fills a user template to produce tag text.
''' Codes arrive by typing, dropped or pasted URLs, or the command line, and ExtractAsinFromUrl
''' turns URLs into a ten-character code in TextBox1. Button1 fetches and parses the XML into
''' fields, Button3 merges those fields into the template, Button7 previews the result and Button2
''' copies it. LoadSettings copies options into fields at load, and those fields gate the automatic
''' chain of fetch, generate, preview, copy, then exit or minimise. Button3 will not run until a
''' successful fetch has left xmlcode non-empty, and "-" serves throughout as the no-value marker.
''' </summary>
Public Class MainForm
    '初期値を載せたもの
    Dim filepath As String = ""                 'プログラムのあるパス
    ''' <summary>
    ''' Raw XML text of the last product fetch. Button1 empties it before each request and again
    ''' when the body fails to parse or an error response carries a Message element. Button3 refuses
    ''' to build a tag while it is empty.
    ''' </summary>
    Dim xmlcode As String = ""                  'xml文字列
    ''' <summary>
    ''' Button1 builds the track, artist and actor lists as items joined with " , ". Tracks and
    ''' artists are filled only for the Music product group, and actors only for DVD or Video.
    ''' Button3 inserts them either as they are or with &lt;br /&gt; separators.
    ''' </summary>
    Dim trackList As String = ""                '曲目
    Dim artistList As String = ""               '参加アーティスト
    Dim actorList As String = ""                '出演者
    ''' <summary>
    ''' EAN from the response, or "-" when absent; used only for the {EAN} token.
    ''' </summary>
    Dim ean As String = ""                      'EAN
    ''' <summary>
    ''' ASIN of the item last fetched, taken from the response rather than from the input box.
    ''' ExtractAsinFromUrl compares against it to skip re-fetching the item already shown, and it
    ''' fills the {ISBN/ASINコード} token.
    ''' </summary>
    Friend _asinCode As String = ""              'ASINコード
    ''' <summary>
    ''' Full path of the template Button3 reads; every handler here that changes it also writes
    ''' My.Settings.templatePath.
    ''' </summary>
    Friend _templatePath As String = ""          'テンプレートパス

    ''' <summary>
    ''' When true, a successfully extracted code or a command-line code triggers Button1
    ''' automatically.
    ''' </summary>
    Dim effect As Boolean          'フォームと連動
    ''' <summary>
    ''' When true, a successful fetch in Button1 ends by clicking Button3.
    ''' </summary>
    Dim actexport As Boolean       '自動コード生成
    ''' <summary>
    ''' When true, Button3 ends by clicking Button2.
    ''' </summary>
    Dim actcopy As Boolean         '自動クリップボードコピー
    ''' <summary>
    ''' Checked by Button2 after copying; true ends the process with End.
    ''' </summary>
    Dim actup As Boolean           '手動クリップボードコピー後、終了
    ''' <summary>
    ''' In Button2, false shows a confirmation message box after copying and true plays a beep
    ''' instead.
    ''' </summary>
    Dim actmini As Boolean         '手動クリップボードコピー後、最小化
    ''' <summary>
    ''' Colour value written into the color attribute of the &lt;font&gt; wrappers that Button3 adds
    ''' when disFC is set.
    ''' </summary>
    Dim discolor As String
    ''' <summary>
    ''' When true and a discount exists, the {定価} token is wrapped in &lt;s&gt; strike-through tags.
    ''' </summary>
    Dim disS As Boolean            'オプション設定
    ''' <summary>
    ''' When true, Button3 wraps the sale price, the discount amount and the discount rate in
    ''' &lt;font&gt; tags coloured with discolor.
    ''' </summary>
    Dim disFC As Boolean           'オプション設定
    ''' <summary>
    ''' When true, the " , " separators in credit, actor, artist and track text become &lt;br /&gt;
    ''' in the tag.
    ''' </summary>
    Dim creditBR As Boolean        'オプション設定
    ''' <summary>
    ''' When true, items without an image use noimageurl, noimage_w and noimage_h for the image
    ''' tokens instead of empty text.
    ''' </summary>
    Dim noimage As Boolean         'オプション設定
    Dim noimageurl As String       'オプション設定
    Dim srpage As String           'オプション設定
    ''' <summary>
    ''' Chooses where searchAmazon opens results: "am" uses the in-app FormAmBrowser, "default" uses
    ''' the shell's handler, and anything else runs the program at searchpath.
    ''' </summary>
    Dim srbrowser As String        'オプション設定
    ''' <summary>
    ''' When true and actup is false, Button2 minimises the form after copying.
    ''' </summary>
    Dim miniB As Boolean           'オプション設定
    ''' <summary>
    ''' Value 1 makes Button1 use the response's DetailPageURL when an associate ID is set; any
    ''' other value builds a fixed-form link from the ASIN and the associate ID.
    ''' </summary>
    Dim urltype As Byte            'オプション設定
    ''' <summary>
    ''' When true, Button3 ends by clicking Button7 for a preview.
    ''' </summary>
    Dim aftertag As Boolean        'オプション設定
    ''' <summary>
    ''' Value 1 makes Button1 build a shipping message from AvailabilityType and hour ranges.
    ''' Otherwise only the response's Availability text or the used-stock fallback is used.
    ''' </summary>
    Dim stock As Byte              'オプション設定
    Dim searchpath As String       'オプション設定
    ''' <summary>
    ''' Value "user" makes help, product and image links open in the program at filepath_browser;
    ''' other values use the shell's default handler.
    ''' </summary>
    Dim browser As String          'オプション設定
    Dim filepath_browser As String 'オプション設定
    Dim noimage_w As Short         'オプション設定
    Dim noimage_h As Short         'オプション設定
    ''' <summary>
    ''' Price display mode. 0 strips currency and percent signs and leaves bare numbers; 1 appends
    ''' "pt" and "%" to the points and the point rate.
    ''' </summary>
    Dim ryengaku As Byte           'オプション設定
    ''' <summary>
    ''' When true, the text of every Format element is appended to the title in square brackets.
    ''' </summary>
    Dim Format As Boolean          'オプション設定
    ''' <summary>
    ''' Image size chosen by the radio buttons: 1 small, 2 medium, 3 large, 0 no image. It is
    ''' written back to settings when the form closes.
    ''' </summary>
    Friend _imageSize As Byte      '画像サイズ

    ''' <summary>
    ''' Finds a ten-character code in a product URL by looking for known path or query markers and
    ''' taking the ten characters after the marker, or before it for detail pages. The result is
    ''' written to TextBox1 as well as returned. An unrecognised URL shows a message and returns an
    ''' empty string.
    ''' </summary>
    Friend Function ExtractAsinFromUrl(ByVal uri As String) As String
        Dim asincode As String = ""

        'ASIN抽出処理
        If uri.IndexOf("amazon.co.jp") = -1 Then  'URLにamazonのドメインが含まれない場合
            ' A marker counts as found only when IndexOf returns more than zero, so a marker at
            ' the very start of the string is treated as absent. Image URLs take the ten
            ' characters after "P/".
            If Not uri.IndexOf("images-jp.amazon") <= 0 Then
                '画像URLの場合、どんなURLでもOK
                asincode = uri.Substring(uri.IndexOf("P/") + 2, 10)
            ElseIf Not uri.IndexOf("hatena.ne.jp/asin/") <= 0 Then
                ' Takes the ten characters that follow "asin/".
                asincode = uri.Substring(uri.IndexOf("asin/") + 5, 10)
            Else
                Me.Activate()
                MessageBox.Show("Amazon.co.jp内のURLではありません", "違います")
            End If
        Else
            ' The branches are ordered so that a marker containing another is tested first:
            ' "?ASIN=" before "ASIN=" and "gp/product/images/" before "gp/product/". Reordering
            ' them would take the wrong ten characters, for example the text "images/..." instead
            ' of the code.
            If uri.IndexOf("ASIN/") = -1 Then  'ASINコードが含まれていない場合
                If Not uri.IndexOf("ASIN%2F") <= 0 Then   'ishop
                    ' Percent-encoded "ASIN/" form; the offset 7 skips the whole marker.
                    asincode = uri.Substring(uri.IndexOf("ASIN%2F") + 7, 10)
                ElseIf Not uri.IndexOf("?ASIN=") <= 0 Then
                    asincode = uri.Substring(uri.IndexOf("?ASIN=") + 6, 10)
                ElseIf Not uri.IndexOf("gp/product/images/") <= 0 Then
                    asincode = uri.Substring(uri.IndexOf("images/") + 7, 10)
                ElseIf Not uri.IndexOf("gp/product/") <= 0 Then
                    asincode = uri.Substring(uri.IndexOf("gp/product/") + 11, 10)
                ElseIf Not uri.IndexOf("/detail/") <= 0 Then
                    ' Detail pages carry the code just before "/ref=" or before "review". With
                    ' "…/XXXXXXXXXX/ref=…" the slash index minus 10 is the first code character;
                    ' with "…/XXXXXXXXXX/review…" the index minus 11 also skips the slash.
                    Dim Location_Ob As Integer = uri.IndexOf("/ref=")
                    Dim Location_Re As Integer = uri.IndexOf("review")
                    If Not Location_Ob <= 0 Then
                        asincode = uri.Substring(Location_Ob - 10, 10)
                    ElseIf Not Location_Re <= 0 Then
                        asincode = uri.Substring(Location_Re - 11, 10)
                    Else
                        Me.Activate()
                        MessageBox.Show("未対応URLです" + vbCr + "差し支えなければ作者にURLを送ってください" + vbCr + "http://support.example/amazer/mail.html", "")
                    End If
                ElseIf Not uri.IndexOf("regular%2Fnone%2F") <= 0 Then  'ishop
                    ' Percent-encoded "regular/none/" form; the offset 17 skips the whole marker.
                    asincode = uri.Substring(uri.IndexOf("regular%2Fnone%2F") + 17, 10)
                ElseIf Not uri.IndexOf("ir-why/") <= 0 Then   'IR
                    ' Links of the "ir-why/" kind carry the code after "regular/none/". Without
                    ' that marker the URL is reported as unsupported.
                    If Not uri.IndexOf("regular/none/") <= 0 Then
                        asincode = uri.Substring(uri.IndexOf("regular/none/") + 13, 10)
                    Else
                        Me.Activate()
                        MessageBox.Show("未対応URLです" + vbCr + "差し支えなければ作者にURLを教えてください" + vbCr + "http://support.example/amazer/mail.html", "ご協力ください")
                    End If
                ElseIf Not uri.IndexOf("gp/reader/") <= 0 Then  '電子書籍
                    ' The offset 7 skips "reader/", the segment after which the code starts.
                    asincode = uri.Substring(uri.IndexOf("reader") + 7, 10)
                ElseIf Not uri.IndexOf("preorder/new/") <= 0 Then
                    asincode = uri.Substring(uri.IndexOf("preorder/new/") + 13, 10)
                ElseIf Not uri.IndexOf("ASIN=") <= 0 Then
                    asincode = uri.Substring(uri.IndexOf("ASIN=") + 5, 10)
                ElseIf Not uri.IndexOf("product%2F") <= 0 Then   'ishop
                    asincode = uri.Substring(uri.IndexOf("product%2F") + 10, 10)
                ElseIf Not uri.IndexOf("offer-listing/") <= 0 Then
                    asincode = uri.Substring(uri.IndexOf("offer-listing/") + 14, 10)
                ElseIf Not uri.IndexOf("%2Fdp%2F") <= 0 Then   'ショーケース
                    asincode = uri.Substring(uri.IndexOf("%2Fdp%2F") + 8, 10)
                ElseIf Not uri.IndexOf("/dp/") <= 0 Then   'ノーマル
                    asincode = uri.Substring(uri.IndexOf("/dp/") + 4, 10)
                Else
                    Me.Activate()
                    MessageBox.Show("URLにISBN/ASINコードが含まれていません" + vbCr + "個別商品のページのURLを使ってください", "ISBN/ASINコードが含まれていません")
                End If
            Else
                ' Any store URL containing "ASIN/" takes this path before all the other patterns
                ' are tried.
                asincode = uri.Substring(uri.IndexOf("ASIN/") + 5, 10)
            End If
        End If

        'ASINのみを抽出
        TextBox1.Text = asincode
        Button1.Focus()
        ' Only a full ten-character result restores a minimised window and activates it. The
        ' comparison with _asinCode stops a repeat drop of the item already shown from fetching it
        ' again.
        If asincode.Length = 10 Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
            Me.Activate()
            If effect = True Then
                If asincode <> _asinCode Then Button1.PerformClick()
            End If
        End If
        ExtractAsinFromUrl = asincode
    End Function

    '設定を保存するsetting関連のものをまとめて代入
    Sub LoadSettings()
        ' Copies the persisted options into fields so the handlers read plain fields. Later
        ' changes to My.Settings are not seen through these fields until this runs again. A few
        ' places read My.Settings directly instead: Browser, BrowserPath, imageConfig and
        ' imageEnd.
        effect = My.Settings.check1
        actexport = My.Settings.check2
        actcopy = My.Settings.check3
        actup = My.Settings.afterCopy
        actmini = My.Settings.copyDialogue
        discolor = My.Settings.disColor
        disS = My.Settings.disS
        disFC = My.Settings.disFC
        creditBR = My.Settings.creditBRCheck
        noimage = My.Settings.noImage
        noimageurl = My.Settings.noImage_URL
        srpage = My.Settings.SearchPage
        srbrowser = My.Settings.SearchBrowser
        miniB = My.Settings.miniCheck
        urltype = My.Settings.URLType
        aftertag = My.Settings.afterTag
        stock = My.Settings.stock
        searchpath = My.Settings.SearchBrowserPath
        browser = My.Settings.Browser
        filepath_browser = My.Settings.BrowserPath
        noimage_w = My.Settings.noImage_width
        noimage_h = My.Settings.noImage_height
        ryengaku = My.Settings.YenPercent
        Format = My.Settings.Format
    End Sub

    '最初の処理
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Startup runs in this order: settings, first-run prompts for the associate ID and API
        ' keys, template path, image size, drop window, window position and size, then any
        ' command-line code. Settings must load first because effect, read in the command-line
        ' step, comes from them.
        LoadSettings()
        ' Directory of the running executable. Templates, preview files and Readme are all located
        ' relative to it.
        filepath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        '最初の設定
        If My.Settings.amazonID = "Syoki_Settei_Dayo" Then
            ' While amazonID still equals the fixed initial string, Upgrade is tried to carry over
            ' values from an earlier settings store. Only if that leaves the value unchanged is
            ' the user asked. An empty answer stores an empty ID, and Button1 then withholds
            ' images.
            My.Settings.Upgrade()
            If My.Settings.amazonID = "Syoki_Settei_Dayo" Then
                Dim id As String = InputBox("アソシエイトIDを入力してください", "設定")
                If id = "" Then
                    MessageBox.Show("アソシエイトIDは必須です" + vbCr + "(あとでオプション画面から設定することができます)", "何も入力されていません")
                    My.Settings.amazonID = ""
                    TextBox2.Text = ""
                Else
                    My.Settings.amazonID = id
                    TextBox2.Text = id
                End If
            Else
                TextBox2.Text = My.Settings.amazonID
            End If
        Else
            TextBox2.Text = My.Settings.amazonID
        End If

        ' The access key setting holds "[default]" until the user enters one. Declining offers to
        ' open the API account page, in the user-chosen program when Browser is not "default". A
        ' Nothing BrowserPath becomes an empty string before Process.Start.
        If My.Settings.awsAccesskey = "[default]" Then
            Dim id As String = InputBox("アクセスキーIDを入力してください", "アクセスキーIDと秘密キーの入力")
            If id = "" Then
                If MessageBox.Show("アクセスキーIDと秘密キーは必ず取得してください" + vbCr + "Product Advertising API アカウントサービスのページを開きますか？", "アカウントサービス", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    If My.Settings.Browser = "default" Then
                        Process.Start("https://affiliate.amazon.co.jp/gp/advertising/api/detail/your-account.html?ie=UTF8&pf_rd%5Ft=501&ref%5F=amb%5Flink%5F83884676%5F1&pf%5Frd%5Fm=AN1VRQENFRJN5&pf%5Frd%5Fp=&pf%5Frd%5Fs=assoc-center-1&pf%5Frd%5Fr=&pf%5Frd%5Fi=assoc-api-detail-4-v2")
                    Else
                        Dim br As String = My.Settings.BrowserPath
                        If br Is Nothing Then br = ""
                        Process.Start(br, """https://affiliate.amazon.co.jp/gp/advertising/api/detail/your-account.html?ie=UTF8&pf_rd%5Ft=501&ref%5F=amb%5Flink%5F83884676%5F1&pf%5Frd%5Fm=AN1VRQENFRJN5&pf%5Frd%5Fp=&pf%5Frd%5Fs=assoc-center-1&pf%5Frd%5Fr=&pf%5Frd%5Fi=assoc-api-detail-4-v2""")
                    End If
                End If
            Else
                My.Settings.awsAccesskey = id
                Dim key As String = InputBox("秘密キーを入力してください", "アクセスキーIDと秘密キーの入力")
                ' Keys are kept only as a pair. An empty secret resets the access key to
                ' "[default]" as well, and Button1 refuses to fetch while either key holds that
                ' value.
                If key = "" Then
                    MessageBox.Show("アクセスキーIDと秘密キーはペアで入力する必要があります" + vbCr + "確認して設定ウインドウで入力してください", "一旦アクセスキーIDもリセットします", MessageBoxButtons.OK)
                    My.Settings.awsAccesskey = "[default]"
                    key = "[default]"
                End If
                My.Settings.awsSecretkey = key
            End If
        End If
        ' An empty setting means no template yet, so the bundled sample under templates is chosen
        ' and stored.
        If My.Settings.templatePath = "" Then
            _templatePath = filepath + "\templates\sample_template.txt"
            My.Settings.templatePath = _templatePath
        Else
            _templatePath = My.Settings.templatePath
        End If
        ' Only the part from the last backslash is shown, so "C:\a\b.txt" becomes "...\b.txt"; a
        ' path without one is shown whole.
        TextBox27.Text = "..." + My.Settings.templatePath.Remove(0, Math.Max(My.Settings.templatePath.LastIndexOf("\"), 0))

        ' The saved image size selects its radio button. A value outside 0 to 3 leaves every
        ' button unchecked, and _imageSize keeps the stored value.
        _imageSize = My.Settings.imageSize
        Select Case _imageSize
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 0
                RadioButton4.Checked = True
        End Select

        ' The drop window opens at start when it was open last time. With alwaysDrop the menu item
        ' is disabled, so the window cannot be closed from this menu.
        If My.Settings.DropCheck = True Then
            'チェックを入れる
            DropCheckToolStripMenuItem.Checked = True
            DropForm.Show()
            If My.Settings.alwaysDrop = True Then
                DropCheckToolStripMenuItem.Enabled = False
            End If
        End If

        ' Pulls the form back on screen when a saved position is negative.
        If Me.Left < 0 Then Me.Left = 50
        If Me.Top < 0 Then Me.Top = 50


        ' loadSize 1 restores the saved size and 2 starts minimised; other values keep the
        ' designer size.
        Select Case My.Settings.loadSize
            Case 1
                Me.Size = My.Settings.sizeForm1
            Case 2
                Me.WindowState = FormWindowState.Minimized
        End Select

        'コマンドから起動した場合の処理
        Dim cms() As String
        Dim cm As String = ""
        ' GetCommandLineArgs puts the executable path at index 0, so the first real argument is
        ' index 1. "/asin=4-12-345678-X" becomes "412345678X" once the prefix and the hyphens are
        ' removed. "/url=..." goes through ExtractAsinFromUrl.
        cms = System.Environment.GetCommandLineArgs()
        If cms.Length > 1 Then cm = cms(1)
        If cm.StartsWith("/asin=") Then
            TextBox1.Text = cm.Remove(0, 6)
            TextBox1.Text = Trim(TextBox1.Text.Replace("-", ""))
            Button1.Focus()
        ElseIf cm.StartsWith("/url=") Then
            TextBox1.Text = ExtractAsinFromUrl(cm.Remove(0, 5))
        End If
        ' A 10- or 13-character code triggers a fetch when effect is on.
        If TextBox1.Text.Length = 10 Or TextBox1.Text.Length = 13 Then
            If effect = True Then Button1.PerformClick()
        End If

        'コンボボックスの初期選択項目を変更
        ComboBox1.SelectedIndex = 0

    End Sub

    'フォームにドロップ
    Private Sub MainForm_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        ' URL drags and file drags are both accepted with the Link effect; the drop handler then
        ' reads only the Text format.
        If e.Data.GetDataPresent("UniformResourceLocator") Then    'URLのテキストをドロップした時
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then    '　ファイルをドロップした時
            e.Effect = DragDropEffects.Link
        Else
            e.Effect = DragDropEffects.None    'ドロップ出来ない事を通知
        End If
    End Sub

    Private Sub MainForm_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        ' Convert.ToString turns a missing Text format into an empty string, which
        ' ExtractAsinFromUrl reports as not being a store URL.
        Dim listDat As Object = e.Data.GetData(DataFormats.Text)
        TextBox1.Text = ExtractAsinFromUrl(Convert.ToString(listDat))
    End Sub

    'RichTextBox
    Private Sub RichTextBox1_DragEnter1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragEnter
        ' Uses the same acceptance rule as the form, so a drop onto the output box also loads a
        ' product.
        If e.Data.GetDataPresent("UniformResourceLocator") Then    'URLのテキストをドロップした時
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then    '　ファイルをドロップした時
            e.Effect = DragDropEffects.Link
        Else
            e.Effect = DragDropEffects.None    'ドロップ出来ない事を通知
        End If
    End Sub

    Private Sub RichTextBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragDrop
        ' The dropped text is passed to ExtractAsinFromUrl, exactly as for a drop on the form.
        Dim listDat As Object = e.Data.GetData(DataFormats.Text)
        TextBox1.Text = ExtractAsinFromUrl(Convert.ToString(listDat))
    End Sub

    'メニュー処理
    Private Sub TPNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPNToolStripMenuItem.Click
        ' Creates an empty template file and opens it for editing. A name ending in .html or .htm
        ' is kept as typed; any other name gets .txt, so "mine" becomes "mine.txt" and "card.html"
        ' stays as it is.
        Dim ntemname As String = InputBox("新規作成するテンプレートファイルに名前をつけてください" + vbCr + "（最後を.htmlか.htmにするとHTML形式のファイルになります）", "新規テンプレートの作成")
        If ntemname = "" Then
            MessageBox.Show("新規作成を行いません", "何も入力されていません")
            Exit Sub
        End If

        ' A name containing characters the file system rejects is refused before any path is
        ' built.
        Dim notokenn As Char() = IO.Path.GetInvalidFileNameChars()
        If ntemname.IndexOfAny(notokenn) > -1 Then
            MessageBox.Show("これらの文字はファイル名に使えません" + vbCrLf + "\　/　:　*　?　""　<　>　|", "作成できません")
            Exit Sub
        End If

        Dim htmlFileName As String
        If ntemname.EndsWith(".html") Or ntemname.EndsWith(".htm") Then
            htmlFileName = ntemname
        Else
            htmlFileName = ntemname + ".txt"
        End If

        Dim savePath As String
        ' The templates folder is used when it exists; otherwise the program folder is used.
        If System.IO.Directory.Exists(filepath + "\templates\") Then
            savePath = filepath + "\templates\"
        Else
            savePath = filepath + "\"
        End If

        '同じファイル名が存在するときは失敗
        If System.IO.File.Exists(savePath + htmlFileName) Then
            ' An existing file is never overwritten; creation stops here.
            MessageBox.Show(savePath + "に" + vbCrLf + "同名のファイルがあるため作成を中止します", "すでに存在するファイル名です")
            Exit Sub
        End If

        '空のファイルを作成
        Dim fs As New IO.StreamWriter(savePath + htmlFileName, False, System.Text.Encoding.Default)
        ' Opening the writer with append off and closing it at once creates the empty file.
        fs.Close()

        ' Text files open in their associated program; HTML files open in Notepad so they are
        ' edited rather than displayed. Either way the user may then make the new file the current
        ' template.
        If htmlFileName.EndsWith("txt") Then
            Process.Start(savePath + htmlFileName)
            If MessageBox.Show("新規作成するファイルをテンプレートに設定しますか？", "設定", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                'テンプレートパスを変更
                _templatePath = savePath + htmlFileName
                My.Settings.templatePath = _templatePath
                TextBox27.Text = "..." + htmlFileName
            End If
        Else
            Process.Start("Notepad", savePath + htmlFileName)
            If MessageBox.Show("新規作成するファイルをテンプレートに設定しますか？", "設定", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                'テンプレートパスを変更
                _templatePath = savePath + htmlFileName
                My.Settings.templatePath = _templatePath
                TextBox27.Text = "..." + htmlFileName
            End If
        End If

    End Sub

    Private Sub TPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPSToolStripMenuItem.Click
        ' Lets the user pick a .txt, .htm or .html template, starting in the templates folder.
        Dim ofdSelectTemplate As New OpenFileDialog()

        ofdSelectTemplate.InitialDirectory = filepath + "\templates"                                'はじめに現在開いているフォルダを表示
        ofdSelectTemplate.Filter = "テキストファイル または HTMLファイル (*.txt;*.htm;*.html)|*.txt;*.htm;*.html"    'テキストとHTMLファイルのみ選択可能
        ofdSelectTemplate.Title = "テンプレートファイルを選択してください"                            '「ファイルを選択してください」という文字列を表示
        ofdSelectTemplate.RestoreDirectory = True                               '前回に開いていたフォルダを憶える

        'ダイアログを表示する
        If ofdSelectTemplate.ShowDialog() = DialogResult.OK Then
            'プレビューのテンプレートだったら選択できない
            If ofdSelectTemplate.FileName = filepath + "\preview\preview.html" Then
                ' Button7 rewrites preview.html on every preview, so that file cannot serve as a
                ' template.
                MessageBox.Show("preview.htmlはテンプレートに設定できません", "使えません")
                Exit Sub
            End If
            'テンプレートファイルをセットする
            _templatePath = ofdSelectTemplate.FileName
            My.Settings.templatePath = _templatePath
            ' The display keeps the text from the last backslash onward, for example
            ' "...\card.html".
            TextBox27.Text = "..." + _templatePath.Remove(0, Math.Max(My.Settings.templatePath.LastIndexOf("\"), 0))
        End If
    End Sub

    Private Sub TPEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPEToolStripMenuItem.Click

        ' Opens the current template for editing: a .txt file through its association, anything
        ' else in Notepad. A missing file leads straight into the template picker.
        If System.IO.File.Exists(_templatePath) Then
            If _templatePath.EndsWith("txt") Then
                Process.Start(_templatePath)
            Else
                Process.Start("Notepad", _templatePath)
            End If
        Else
            MessageBox.Show("テンプレートファイルがありません" + vbCr + "再度設定してください", "ファイルがありません")
            TPSToolStripMenuItem.PerformClick()
        End If
    End Sub

    Private Sub TPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPOToolStripMenuItem.Click
        Dim temdir As String
        ' Opens the templates folder in the shell, or failing that the folder holding the current
        ' template.
        temdir = filepath + "\templates\"
        If IO.Directory.Exists(temdir) Then
            Process.Start(temdir)
        ElseIf System.IO.File.Exists(_templatePath) Then
            ' Everything before the last backslash is the folder, so "C:\t\a.txt" gives "C:\t".
            Dim on_folder As Integer = _templatePath.LastIndexOf("\")
            Dim folder_name As String = _templatePath.Substring(0, on_folder)
            Process.Start(folder_name)
        Else
            MessageBox.Show("テンプレートフォルダがありません" + vbCrLf + "アマザーのファイル構成を見直してみてください", "アマザー")
        End If

    End Sub

    Private Sub ExitXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitXToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub DataDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataDToolStripMenuItem.Click
        ' The menu items only click the matching buttons, so each action has a single
        ' implementation.
        Button1.PerformClick()
    End Sub

    Private Sub GenerateTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateTToolStripMenuItem.Click
        Button3.PerformClick()
    End Sub

    Private Sub PreviewPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewPToolStripMenuItem.Click
        Button7.PerformClick()
    End Sub

    Private Sub CopyCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCToolStripMenuItem.Click
        Button2.PerformClick()
    End Sub

    Private Sub URLUToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles URLUToolStripMenuItem.Click
        Dim dataurl As String = ""
        ' Clipboard text, if there is any, prefills the prompt so a copied URL can be accepted
        ' with one click. An empty answer changes nothing.
        Dim iData As IDataObject = Clipboard.GetDataObject
        If iData.GetDataPresent(DataFormats.Text) Then
            dataurl = CType(iData.GetData(DataFormats.Text), String)
        End If
        Dim inputurl As String = InputBox("URLを入力してください", "URLを入力", dataurl)
        If inputurl <> "" Then TextBox1.Text = ExtractAsinFromUrl(inputurl)
    End Sub

    Private Sub DropCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DropCheckToolStripMenuItem.Click
        ' The item's checked state at click time decides whether the drop window opens or closes.
        If DropCheckToolStripMenuItem.Checked = True Then
            DropForm.Show()
        Else
            DropForm.Close()
        End If
    End Sub

    Private Sub OptionOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionOToolStripMenuItem.Click
        SettingsForm.ShowDialog(Me)
    End Sub


    Private Sub WebHelpWToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebHelpWToolStripMenuItem.Click
        ' With browser set to "user", help opens in the configured program; a Nothing path becomes
        ' an empty string first.
        If browser = "user" Then
            Dim br As String = filepath_browser
            If br Is Nothing Then br = ""
            Process.Start(br, "http://support.example/amazer/help/")
        Else
            Process.Start("http://support.example/amazer/help/")
        End If
    End Sub

    Private Sub ReadmeTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadmeTToolStripMenuItem.Click
        ' Readme is looked up next to the executable.
        Dim readme As String = filepath + "\Readme.txt"
        If System.IO.File.Exists(readme) Then
            Process.Start(readme)
        Else
            MessageBox.Show("Readme.txtがありません", "アマザー")
        End If
    End Sub

    Private Sub VersionAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionAToolStripMenuItem.Click
        VersionForm.ShowDialog(Me)
    End Sub

    'テキストの修正など
    Friend Function BuildSearchUrl() As String
        ' Maps the search combo's index to the category used in the search query. Index 0 also
        ' counts as "blended" and moves the selection to 1, and indexes outside 0 to 30 keep
        ' "blended". The keyword is percent-encoded, so "a b&c" becomes "a%20b%26c".
        Dim searchGenre As String = "blended"
        Select Case ComboBox1.SelectedIndex
            Case 0
                searchGenre = "blended"
                ComboBox1.SelectedIndex = 1
            Case 1
                searchGenre = "blended"
            Case 2
                searchGenre = "stripbooks"
            Case 3
                searchGenre = "english-books"
            Case 4
                searchGenre = "digital-text"
            Case 5
                searchGenre = "dvd"
            Case 6
                searchGenre = "popular"
            Case 7
                searchGenre = "classical"
            Case 8
                searchGenre = "digital-music"
            Case 9
                searchGenre = "mi"
            Case 10
                searchGenre = "videogames"
            Case 11
                searchGenre = "electronics"
            Case 12
                searchGenre = "computers"
            Case 13
                searchGenre = "software"
            Case 14
                searchGenre = "office-products"
            Case 15
                searchGenre = "kitchen"
            Case 16
                searchGenre = "pets"
            Case 17
                searchGenre = "food-beverage"
            Case 18
                searchGenre = "hpc"
            Case 19
                searchGenre = "beauty"
            Case 20
                searchGenre = "baby"
            Case 21
                searchGenre = "toys"
            Case 22
                searchGenre = "hobby"
            Case 23
                searchGenre = "apparel"
            Case 24
                searchGenre = "shoes"
            Case 25
                searchGenre = "jewelry"
            Case 26
                searchGenre = "watch"
            Case 27
                searchGenre = "sporting"
            Case 28
                searchGenre = "diy"
            Case 29
                searchGenre = "automotive"
            Case 30
                searchGenre = "appliances"
        End Select

        BuildSearchUrl = "http://www.amazon.co.jp/gp/search?ie=UTF8&keywords=" + System.Uri.EscapeDataString(TextBox14.Text) + "&tag=YOUR_ASSOCIATE_TAG-22&index=" + searchGenre + "&linkCode=ur2&camp=247&creative=1211"
    End Function

    Private Sub searchAmazon()
        ' An empty keyword stops the search before any browser opens.
        If TextBox14.Text = "" Then
            MessageBox.Show("検索キーワードを入力してください", "キーワードが指定されていません", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' srbrowser picks the target. "am" reuses the in-app browser window and shows it if
        ' hidden, "default" uses the shell, and anything else runs searchpath with the URL.
        If srbrowser = "am" Then
            If Not FormAmBrowser.Visible Then
                FormAmBrowser.Show()
            Else
                FormAmBrowser.Focus()
            End If
            FormAmBrowser.WebBrowser1.Navigate(BuildSearchUrl)
        ElseIf srbrowser = "default" Then
            Process.Start(BuildSearchUrl)
        Else
            Dim br As String = searchpath
            If br Is Nothing Then br = ""
            Process.Start(br, BuildSearchUrl)
        End If

    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        ' Enter starts the search; Handled keeps the textbox from processing the key itself.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            searchAmazon()
        End If
    End Sub

    Private Sub TextBox14_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles TextBox14.PreviewKeyDown
        '上下キー

        If e.KeyCode = Keys.Up And ComboBox1.SelectedIndex > 1 Then
            ' Up and Down in the keyword box step through the categories without leaving the box.
            ' The checks keep the selection within indexes 1 to 18.
            ComboBox1.SelectedIndex = ComboBox1.SelectedIndex - 1
            Exit Sub
        ElseIf e.KeyCode = Keys.Down And ComboBox1.SelectedIndex < 18 Then
            ComboBox1.SelectedIndex = ComboBox1.SelectedIndex + 1
            Exit Sub
        End If
    End Sub

    '検索ウインドウ
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter in the category box also starts the search.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            searchAmazon()
        End If
    End Sub

    Private Sub ComboBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Enter
        ' The fixed hint text is cleared on the first entry into either control, and the first
        ' real category (index 1) is selected, so the hint itself is never searched.
        If TextBox14.Text = "検索キーワード" Then
            TextBox14.Text = ""
            ComboBox1.SelectedIndex = 1
        End If
    End Sub

    Private Sub TextBox14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.Enter
        If TextBox14.Text = "検索キーワード" Then
            TextBox14.Text = ""
            ComboBox1.SelectedIndex = 1
        End If
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        ' The Edit menu items act on the generated-tag box. Undo and redo run only when the box
        ' reports that they are possible.
        If RichTextBox1.CanUndo = True Then
            RichTextBox1.Undo()
        End If
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        If RichTextBox1.CanRedo = True Then
            RichTextBox1.Redo()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        RichTextBox1.Copy()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        RichTextBox1.Cut()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        RichTextBox1.Paste()
    End Sub

    Private Sub AllSeleAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllSeleAToolStripMenuItem.Click
        RichTextBox1.SelectAll()
    End Sub

    'ラジオボタン
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each radio handler runs on both checking and unchecking, so _imageSize ends with
        ' whichever handler ran last. Button1 reads the value, and it is saved on close.
        _imageSize = 1
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        _imageSize = 2
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        _imageSize = 3
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        _imageSize = 0
    End Sub


    'XMLからデータを取得
    Private Function getData(ByVal context As Xml.XmlDocument, ByVal tag As String) As String
        ' Returns the text of the first element with this tag anywhere in the document, or "-"
        ' when there is none. "-" is the value later code tests as meaning no value.
        getData = ""
        If context.GetElementsByTagName(tag).Count > 0 Then
            getData = context.GetElementsByTagName(tag)(0).InnerText
        Else
            getData = "-"
        End If
    End Function

    'データ取得
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'ASINコードが指定されているかチェック
        TextBox1.Text = StrConv(Trim(TextBox1.Text), VbStrConv.Narrow).Replace("-", "").ToUpper

        'xmlcodeを初期化
        xmlcode = ""

        ' The code box has already been normalised: trimmed, full-width characters narrowed,
        ' hyphens removed and letters upper-cased. Full-width "９７８-４１２３４５６７８９" becomes
        ' "9784123456789". Only lengths 10 and 13 pass; empty input and other lengths return focus
        ' to the box.
        If TextBox1.Text = "" Then
            Dim result As DialogResult = MessageBox.Show("ASINコードを入力してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If result = Windows.Forms.DialogResult.OK Then
                TextBox1.Focus()
            End If
            Exit Sub
        ElseIf TextBox1.Text.Length <> 10 And TextBox1.Text.Length <> 13 Then
            Dim result As DialogResult = MessageBox.Show("ISBN/ASINコードは10桁か13桁の英数字です" + vbCr + "正確に入力してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If result = Windows.Forms.DialogResult.OK Then
                TextBox1.Focus()
            End If
            Exit Sub
        End If

        Try
            ' The fetch ends before any request while either key is still "[default]".
            If My.Settings.awsAccesskey = "[default]" Or My.Settings.awsSecretkey = "[default]" Then
                MessageBox.Show("情報の取得にはアクセスキーIDと秘密キーが必要です" + vbCr + "必ず取得して設定画面で入力してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim awsAccesskey As String = My.Settings.awsAccesskey
            Dim awsSecretkey As String = My.Settings.awsSecretkey

            ' SignedRequestBuilder signs the query for the Japanese endpoint with the stored key
            ' pair.
            Dim c As New AmazonProductAdvtApi.SignedRequestBuilder(awsAccesskey, awsSecretkey, "ecs.amazonaws.jp")

            Dim id As String
            ' Ten characters are looked up as an ASIN; thirteen are looked up as an ISBN with the
            ' Books search index.
            If TextBox1.Text.Length = 10 Then
                id = "&IdType=ASIN&ItemId=" + TextBox1.Text
            Else
                id = "&IdType=ISBN&SearchIndex=Books&ItemId=" + TextBox1.Text
            End If

            ' The associate tag comes from TextBox2, so a request is still sent when the ID is
            ' empty.
            Dim signedUrl As String = c.BuildSignedUrl("Operation=ItemLookup&ResponseGroup=Large&AssociateTag=" + TextBox2.Text + "&ContentType=text/xml&Page=1&Version=2011-08-01" + id)
            Using wc As New System.Net.WebClient
                ' The whole body becomes xmlcode. Any network or HTTP exception lands in the Catch
                ' below with xmlcode still empty, so Button3 stays blocked.
                Dim streamObj As System.IO.Stream = wc.OpenRead(signedUrl)
                Using readerObj As System.IO.StreamReader = New System.IO.StreamReader(streamObj)
                    xmlcode = readerObj.ReadToEnd
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Amazonからデータを受信できませんでした" + vbCrLf + "回線の接続やファイヤーウォールの設定に問題が無い場合は時間を置いて再度試してみてください", "接続エラー")
            Exit Sub
        End Try

        ' The response counts as an error whenever an "<Errors>" tag appears anywhere in the raw
        ' text. This is a plain substring test, not an XML lookup.
        If xmlcode <> "" Then
            If InStr(xmlcode, "<Errors>") = 0 Then

                Dim xml As New Xml.XmlDocument
                ' With no resolver, the parser fetches no external entities or DTDs while it loads
                ' the response.
                xml.XmlResolver = Nothing
                ' A parse failure shows a message and ends the fetch with xmlcode cleared, so the
                ' fields keep their values and no tag is generated from them.
                Try
                    xml.LoadXml(xmlcode)
                Catch ex As System.IO.FileNotFoundException
                    MessageBox.Show("データの取得に失敗しました", "失敗")
                    xmlcode = ""
                    Exit Sub
                Catch ex As Xml.XmlException
                    MessageBox.Show(ex.ToString(), "エラーでござる")
                    xmlcode = ""
                    Exit Sub
                End Try

                '中身を代入
                actorList = ""
                ' The three lists are emptied before parsing, so a previous item's tracks or cast
                ' never carry over when the new item lacks them.
                artistList = ""
                trackList = ""

                ' The code box is replaced by the response's ASIN, so a 13-digit ISBN input turns
                ' into the item's 10-character ASIN. _asinCode keeps that fetched value.
                TextBox1.Text = getData(xml, "ASIN")
                _asinCode = TextBox1.Text
                ean = getData(xml, "EAN")
                TextBox4.Text = getData(xml, "Title")
                ' With Format on, every Format element is appended: title "T" with formats "A" and
                ' "B" becomes "T [A] [B]".
                If Format = True And xml.GetElementsByTagName("Format").Count > 0 Then
                    Dim lists As Xml.XmlNodeList
                    lists = xml.GetElementsByTagName("Format")
                    Dim formattext As String = ""
                    Dim cnt_f As Integer
                    For cnt_f = 0 To lists.Count - 1
                        formattext += " [" + lists(cnt_f).InnerText + "]"
                    Next
                    TextBox4.Text += formattext
                End If


                TextBox24.Text = getData(xml, "ProductGroup")
                ' Actors are collected only for the DVD and Video groups.
                If TextBox24.Text = "DVD" Or TextBox24.Text = "Video" Then
                    '出演者
                    If xml.GetElementsByTagName("Actor").Count > 0 Then
                        Dim actt As Xml.XmlNodeList
                        actt = xml.GetElementsByTagName("Actor")
                        Dim act As String = ""
                        Dim cnt As Integer
                        For cnt = 0 To actt.Count - 1
                            act += actt(cnt).InnerText + " , "
                        Next
                        ' The joined text ends in " , ". The last comma minus one is the space
                        ' before it, so removing three characters from there drops the whole
                        ' separator and "A , B , " becomes "A , B".
                        actorList = act.Remove(act.LastIndexOf(",") - 1, 3)
                    End If
                End If

                ' Artists and tracks are collected only for the Music group.
                If TextBox24.Text = "Music" Then
                    'アーティスト
                    If xml.GetElementsByTagName("Artist").Count > 0 Then
                        Dim arts As Xml.XmlNodeList
                        arts = xml.GetElementsByTagName("Artist")
                        Dim art As String = ""
                        Dim cnt As Integer
                        For cnt = 0 To arts.Count - 1
                            art += arts(cnt).InnerText + " , "
                        Next
                        artistList = art.Remove(art.LastIndexOf(",") - 1, 3)
                    End If

                    '曲目
                    If xml.GetElementsByTagName("Track").Count > 0 Then
                        Dim tracks As Xml.XmlNodeList
                        tracks = xml.GetElementsByTagName("Track")
                        Dim tra As String = ""
                        Dim cnt_t As Integer
                        Dim d_c As Integer = 1
                        ' A track whose Number is "1" starts a new disc heading when the response
                        ' has more than one Disc element. Two discs with tracks numbered 1, 2, 1
                        ' give "ディスク 1 , 1.X , 2. Y , ディスク 2 , 1.Z". Tracks without a Number are
                        ' listed by name only.
                        For cnt_t = 0 To tracks.Count - 1
                            Dim pelt As Xml.XmlElement = tracks(cnt_t)
                            Dim trackname As String = pelt.InnerText
                            Dim num As String = pelt.GetAttribute("Number")
                            If num <> "" Then
                                If num = "1" Then
                                    If xml.GetElementsByTagName("Disc").Count > 1 Then
                                        tra = tra + "ディスク " + CStr(d_c) + " , " + "1." + trackname + " , "
                                        d_c = d_c + 1
                                    Else
                                        tra = tra + "1. " + trackname + " , "
                                    End If
                                Else
                                    tra = tra + num + ". " + trackname + " , "
                                End If
                            Else
                                tra = tra + trackname + " , "
                            End If
                        Next
                        trackList = tra.Remove(tra.LastIndexOf(",") - 1, 3)
                    End If
                End If

                '作者
                If xml.GetElementsByTagName("Director").Count > 0 Then
                    ' The author field takes the first element present among Director, Creator,
                    ' Author, Artist, Actor, Brand, Publisher and Manufacturer, each with its own
                    ' role label. A second Director, Author or Artist adds " , 他".
                    TextBox5.Text = xml.GetElementsByTagName("Director")(0).InnerText
                    TextBox6.Text = "監督"
                    If xml.GetElementsByTagName("Director").Count > 1 Then
                        TextBox5.Text += " , 他"
                    End If
                ElseIf xml.GetElementsByTagName("Creator").Count > 0 Then
                    Dim creators As Xml.XmlNodeList
                    creators = xml.GetElementsByTagName("Creator")
                    ' A Creator's Role attribute becomes the label. " , 他" is added only when the
                    ' second Creator has the same role and the name contains neither ントラ nor ムニバス.
                    Dim pel As Xml.XmlElement = creators(0)
                    Dim role As String = pel.GetAttribute("Role")
                    TextBox5.Text = pel.InnerText
                    TextBox6.Text = role

                    If xml.GetElementsByTagName("Creator").Count > 1 Then
                        '他もcreatorなら
                        Dim pel1 As Xml.XmlElement = creators(1)
                        Dim role1 As String = pel1.GetAttribute("Role")
                        If role = role1 Then
                            If Not TextBox5.Text.IndexOf("ントラ") > -1 And Not TextBox5.Text.IndexOf("ムニバス") > -1 Then
                                TextBox5.Text = TextBox5.Text + " , 他"
                            End If
                        End If

                    End If
                ElseIf xml.GetElementsByTagName("Author").Count > 0 Then
                    TextBox5.Text = xml.GetElementsByTagName("Author")(0).InnerText
                    TextBox6.Text = "著"
                    If xml.GetElementsByTagName("Author").Count > 1 Then
                        TextBox5.Text += " , 他"
                    End If
                ElseIf xml.GetElementsByTagName("Artist").Count > 0 Then
                    TextBox5.Text = xml.GetElementsByTagName("Artist")(0).InnerText
                    TextBox6.Text = "アーティスト"
                    If xml.GetElementsByTagName("Artist").Count > 1 Then
                        If Not TextBox5.Text.IndexOf("ントラ") > -1 And Not TextBox5.Text.IndexOf("ムニバス") > -1 Then
                            TextBox5.Text = TextBox5.Text + " , 他"
                        End If
                    End If
                ElseIf xml.GetElementsByTagName("Actor").Count > 0 Then  'DVD以外の場合もここに含まれないので文字列で判断する
                    TextBox5.Text = xml.GetElementsByTagName("Actor")(0).InnerText
                    TextBox6.Text = "主演"
                ElseIf xml.GetElementsByTagName("Brand").Count > 0 Then
                    TextBox5.Text = xml.GetElementsByTagName("Brand")(0).InnerText
                    TextBox6.Text = "メーカー"
                ElseIf xml.GetElementsByTagName("Publisher").Count > 0 Then
                    TextBox5.Text = xml.GetElementsByTagName("Publisher")(0).InnerText
                    ' Publisher and Manufacturer get the publishing label for Book items and the
                    ' maker label for all other items.
                    If TextBox24.Text = "Book" Then
                        TextBox6.Text = "発行"
                    Else
                        TextBox6.Text = "製造・開発"
                    End If
                ElseIf xml.GetElementsByTagName("Manufacturer").Count > 0 Then
                    TextBox5.Text = xml.GetElementsByTagName("Manufacturer")(0).InnerText
                    If TextBox24.Text = "Book" Then
                        TextBox6.Text = "発行"
                    Else
                        TextBox6.Text = "製造・開発"
                    End If
                Else
                    TextBox5.Text = "-"
                    TextBox6.Text = "-"
                End If


                'ここからクレジット部分

                If xml.GetElementsByTagName("Creator").Count > 1 Then
                    ' Credits are built only when there are two or more Creator elements. The
                    ' first becomes "name(role) , ", or "V.A. , " when it contains ムニバス, or the
                    ' bare name when it contains ントラ; a match at position 0 does not count. The
                    ' rest follow as "name(role)", or as a bare name when the role is empty, and
                    ' "Adapter" becomes 作・編曲.
                    Dim creditt As Xml.XmlNodeList
                    creditt = xml.GetElementsByTagName("Creator")
                    TextBox16.Text = ""
                    Dim head As Xml.XmlElement = creditt(0)
                    Dim headname As String = head.InnerText
                    Dim rolename As String = head.GetAttribute("Role")
                    TextBox16.Text = headname + "(" + rolename + ") , "
                    If TextBox16.Text.IndexOf("ムニバス") > 0 Then
                        TextBox16.Text = "V.A. , "
                    ElseIf TextBox16.Text.IndexOf("ントラ") > 0 Then
                        TextBox16.Text = headname + " , "
                    End If
                    Dim creamei As String = ""
                    Dim cnt_c As Integer
                    Dim comma As Integer
                    For cnt_c = 1 To creditt.Count - 1

                        Dim pel As Xml.XmlElement = creditt(cnt_c)
                        Dim name As String = pel.InnerText
                        Dim role As String = pel.GetAttribute("Role")
                        If role <> "" Then
                            creamei = creamei + name + "(" + role + ") , "
                        Else
                            creamei = creamei + name + " , "
                        End If
                    Next
                    ' The same trailing-separator trim as the lists: "X(r) , Y , " becomes "X(r) ,
                    ' Y".
                    comma = creamei.LastIndexOf(",")
                    TextBox16.Text += creamei.Remove(comma - 1, 3)
                    TextBox16.Text = TextBox16.Text.Replace("Adapter", "作・編曲")
                Else
                    TextBox16.Text = "-"
                End If

                'ここからメディア情報
                Dim media As String = getData(xml, "Binding")
                ' DVDs show "リージョン" plus RegionCode. Without a RegionCode, getData yields "-" and
                ' the text "リージョン-" is replaced by plain "DVD". Other bindings are shown as given.
                If media = "DVD" Then
                    TextBox7.Text = "リージョン" + getData(xml, "RegionCode")
                    If TextBox7.Text = "リージョン-" Then
                        TextBox7.Text = "DVD"
                    End If
                Else
                    TextBox7.Text = media
                End If

                '発売日
                If xml.GetElementsByTagName("ReleaseDate").Count > 0 Then
                    ' ReleaseDate is preferred over PublicationDate, and hyphens become slashes,
                    ' so year-month-day text reads year/month/day.
                    TextBox9.Text = xml.GetElementsByTagName("ReleaseDate")(0).InnerText.Replace("-", "/")
                ElseIf xml.GetElementsByTagName("PublicationDate").Count > 0 Then
                    TextBox9.Text = xml.GetElementsByTagName("PublicationDate")(0).InnerText.Replace("-", "/")
                Else
                    TextBox9.Text = "-"
                End If

                '会社
                If TextBox24.Text = "Music" And xml.GetElementsByTagName("Label").Count > 0 Then
                    ' Music items with a Label use it. Otherwise the company is Publisher
                    ' (labelled by product group), then Studio, then Manufacturer.
                    TextBox12.Text = xml.GetElementsByTagName("Label")(0).InnerText
                    TextBox13.Text = "レーベル"
                ElseIf xml.GetElementsByTagName("Publisher").Count > 0 Then
                    TextBox12.Text = xml.GetElementsByTagName("Publisher")(0).InnerText
                    If TextBox24.Text = "Book" Then
                        TextBox13.Text = "出版社"
                    ElseIf TextBox24.Text = "DVD" Then
                        TextBox13.Text = "発売元"
                    Else
                        TextBox13.Text = "メーカー"
                    End If
                ElseIf xml.GetElementsByTagName("Studio").Count > 0 Then
                    TextBox12.Text = xml.GetElementsByTagName("Studio")(0).InnerText
                    TextBox13.Text = "発売元"
                ElseIf xml.GetElementsByTagName("Manufacturer").Count > 0 Then
                    TextBox12.Text = xml.GetElementsByTagName("Manufacturer")(0).InnerText
                    TextBox13.Text = "発売元"
                Else
                    TextBox12.Text = "-"
                    TextBox13.Text = "-"
                End If

                'URL
                If urltype = 1 And TextBox2.Text <> "" And xml.GetElementsByTagName("DetailPageURL").Count > 0 Then
                    ' DetailPageURL is used only when urltype is 1, the associate ID is not empty
                    ' and the element is present. Otherwise the link is assembled from the ASIN
                    ' and the associate ID.
                    TextBox10.Text = xml.GetElementsByTagName("DetailPageURL")(0).InnerText
                Else
                    TextBox10.Text = "http://www.amazon.co.jp/exec/obidos/ASIN/" + TextBox1.Text + "/" + TextBox2.Text + "/ref=nosim/"
                End If

                '画像
                TextBox17.Text = ""
                ' TextBox17 holds either an image URL or a message starting with "※", and the size
                ' boxes hold "×" when there is no image. Button3 tests those markers to decide on
                ' the fallback image.
                If _imageSize = 0 Then
                    TextBox17.Text = "※ 画像情報は取得しませんでした"
                    TextBox19.Text = "×"
                    TextBox18.Text = "×"
                Else
                    If TextBox2.Text = "" Then
                        TextBox17.Text = "※ アソシエイトIDが無いと画像を利用できません"
                        TextBox19.Text = "×"
                        TextBox18.Text = "×"
                    Else
                        ' The size selects the parent element (SmallImage, MediumImage or
                        ' LargeImage) under which the URL, Width and Height must sit. Each search
                        ' stops at its first match.
                        Dim tag As String = "2"
                        Select Case _imageSize
                            Case 1
                                tag = "SmallImage"
                            Case 2
                                tag = "MediumImage"
                            Case 3
                                tag = "LargeImage"
                        End Select
                        Dim urllist As Xml.XmlNodeList
                        urllist = xml.GetElementsByTagName("URL")
                        Dim cnt_u As Integer = 0
                        Dim widthlist As Xml.XmlNodeList
                        Dim cnt_w As Integer
                        Dim heightlist As Xml.XmlNodeList
                        Dim cnt_h As Integer

                        For cnt_u = 0 To urllist.Count - 1
                            If urllist(cnt_u).ParentNode.Name = tag Then
                                TextBox17.Text = urllist(cnt_u).InnerText
                                Exit For
                            End If
                        Next
                        widthlist = xml.GetElementsByTagName("Width")
                        For cnt_w = 0 To widthlist.Count - 1
                            If widthlist(cnt_w).ParentNode.Name = tag Then
                                TextBox18.Text = widthlist(cnt_w).InnerText
                                Exit For
                            End If
                        Next
                        heightlist = xml.GetElementsByTagName("Height")
                        For cnt_h = 0 To heightlist.Count - 1
                            If heightlist(cnt_h).ParentNode.Name = tag Then
                                TextBox19.Text = heightlist(cnt_h).InnerText
                                Exit For
                            End If
                        Next
                        ' No URL under the chosen parent means no image, which is reported with
                        ' the "※" marker.
                        If TextBox17.Text = "" Then
                            TextBox17.Text = "※ 画像データはありませんでした"
                            TextBox19.Text = "×"
                            TextBox18.Text = "×"
                        Else
                            ' With imageConfig, everything from the first underscore onward is
                            ' replaced by imageEnd, so "pic._A_.jpg" with imageEnd "_B_.jpg"
                            ' becomes "pic._B_.jpg". An underscore at position 0, or no
                            ' underscore, leaves the URL unchanged.
                            If My.Settings.imageConfig Then
                                Dim locat_img As Integer = TextBox17.Text.IndexOf("_")
                                If Not locat_img <= 0 Then
                                    TextBox17.Text = TextBox17.Text.Substring(0, locat_img) + My.Settings.imageEnd
                                End If
                            End If

                        End If
                    End If
                End If

                '値段と値引き
                If xml.GetElementsByTagName("LowestNewPrice").Count > 0 Then
                    ' With LowestNewPrice and ListPrice both present, the Amount elements are read
                    ' by position: the first is the list price and the second the sale price. The
                    ' third is read as the used price only when LowestUsedPrice exists. Prices use
                    ' the current culture's currency format.
                    If xml.GetElementsByTagName("ListPrice").Count > 0 Then
                        If xml.GetElementsByTagName("Amount").Count > 0 Then
                            Dim amou As Xml.XmlNodeList
                            amou = xml.GetElementsByTagName("Amount")
                            Dim int_sale As Integer = amou(1).InnerText
                            TextBox22.Text = int_sale.ToString("C")
                            If amou.Count > 1 And xml.GetElementsByTagName("LowestUsedPrice").Count > 0 Then
                                Dim int_usedsale As Integer = amou(2).InnerText
                                TextBox29.Text = int_usedsale.ToString("C")
                            Else
                                TextBox29.Text = "-"
                            End If
                            Dim int_price As Integer = amou(0).InnerText
                            TextBox8.Text = int_price.ToString("C")

                            ' The discount and its rate follow from list and sale price, with the
                            ' rate rounded half up. 3000 and 2000 give 1000 off, and
                            ' 1000/3000*100+0.5 = 33.83 is shown as 33%. Equal prices show "-" for
                            ' both.
                            Dim int_discount As Integer = int_price - int_sale
                            If int_discount = 0 Then
                                TextBox21.Text = "-"
                                TextBox20.Text = "-"
                            Else
                                TextBox21.Text = int_discount.ToString("C")
                                Dim int_discount_probability As Integer = Int(int_discount / int_price * 100 + 0.5)
                                TextBox20.Text = int_discount_probability.ToString() + "%"
                            End If


                        Else
                            TextBox22.Text = TextBox8.Text
                            TextBox20.Text = "-"
                            TextBox21.Text = "-"
                        End If
                    Else
                        ' Without ListPrice, the list price is the first FormattedPrice text and
                        ' the first Amount is the sale price, with no discount shown. A second
                        ' Amount is the used price when LowestUsedPrice exists.
                        If xml.GetElementsByTagName("FormattedPrice").Count > 0 Then
                            TextBox8.Text = xml.GetElementsByTagName("FormattedPrice")(0).InnerText
                        Else
                            TextBox8.Text = "-"
                        End If

                        If xml.GetElementsByTagName("Amount").Count > 0 Then
                            Dim int_sale As Integer = xml.GetElementsByTagName("Amount")(0).InnerText
                            TextBox22.Text = int_sale.ToString("C")
                            TextBox20.Text = "-"
                            TextBox21.Text = "-"

                            If xml.GetElementsByTagName("Amount").Count > 1 And xml.GetElementsByTagName("LowestUsedPrice").Count > 0 Then
                                Dim int_usedsale As Integer = xml.GetElementsByTagName("Amount")(1).InnerText
                                TextBox29.Text = int_usedsale.ToString("C")
                            Else
                                TextBox29.Text = "-"
                            End If
                        Else
                            TextBox22.Text = TextBox8.Text
                            TextBox20.Text = "-"
                            TextBox21.Text = "-"
                            TextBox29.Text = "-"
                        End If
                    End If
                Else
                    ' Without LowestNewPrice, FormattedPrice (or "-") serves as both list price
                    ' and sale price. The second Amount is the used price when LowestUsedPrice
                    ' exists.
                    TextBox8.Text = getData(xml, "FormattedPrice")
                    If xml.GetElementsByTagName("Amount").Count > 1 And xml.GetElementsByTagName("LowestUsedPrice").Count > 0 Then
                        Dim int_usedsale As Integer = xml.GetElementsByTagName("Amount")(1).InnerText
                        TextBox29.Text = int_usedsale.ToString("C")
                    Else
                        TextBox29.Text = "-"
                    End If
                    TextBox22.Text = TextBox8.Text
                    TextBox20.Text = "-"
                    TextBox21.Text = "-"
                End If

                '円表記からの記号抜き出し
                If ryengaku = 0 Then
                    '定価
                    ' When ryengaku is 0, currency signs and the percent sign are removed and bare
                    ' numbers are left. "-" values pass through unchanged and still mean "no
                    ' value" later.
                    TextBox8.Text = TextBox8.Text.Replace("¥", "")
                    TextBox8.Text = Trim(TextBox8.Text.Replace("￥", ""))
                    '売価
                    TextBox22.Text = TextBox22.Text.Replace("¥", "")
                    TextBox22.Text = Trim(TextBox22.Text.Replace("￥", ""))
                    '中古価格
                    TextBox29.Text = TextBox29.Text.Replace("¥", "")
                    TextBox29.Text = Trim(TextBox29.Text.Replace("￥", ""))
                    '値引き率
                    TextBox20.Text = TextBox20.Text.Replace("%", "")
                    '値引き額
                    TextBox21.Text = TextBox21.Text.Replace("¥", "")
                    TextBox21.Text = TextBox21.Text.Replace("¥ ", "")
                    TextBox21.Text = TextBox21.Text.Replace("￥", "")
                End If

                'ポイント
                TextBox3.Text = getData(xml, "Points")
                ' The point rate is points over sale price as a percentage, rounded half up, after
                ' commas and the listed currency symbols are removed from the sale price. 45
                ' points on 1500 give 45/1500*100+0.5 = 3.5, shown as 3. With ryengaku 1, "pt" and
                ' "%" are appended.
                If TextBox3.Text <> "-" Then
                    If TextBox22.Text <> "-" Then
                        TextBox11.Text = Int(CType(TextBox3.Text, Integer) / CType(TextBox22.Text.Replace(",", "").Replace("\", "").Replace("￥ ", ""), Integer) * 100 + 0.5)
                        If ryengaku = 1 Then
                            TextBox3.Text += "pt"
                            TextBox11.Text += "%"
                        End If
                    Else
                        If ryengaku = 1 Then TextBox3.Text += "pt"
                        TextBox11.Text = "-"
                    End If
                Else
                    TextBox11.Text = "-"
                End If

                '発送可能時期取得
                TextBox28.Text = ""
                ' With stock 1, the availability data becomes a message. A "now" item is a
                ' preorder, in stock when MaximumHours is "0", or given a shipping window from its
                ' hour range. "unknown" and "futuredate" items get fixed texts.
                If stock = 1 Then
                    If xml.GetElementsByTagName("AvailabilityType").Count > 0 Then
                        If xml.GetElementsByTagName("AvailabilityType")(0).InnerText = "now" Then
                            If xml.GetElementsByTagName("IsPreorder").Count > 0 Then
                                TextBox28.Text = "ただいま予約受付中です。"
                            Else

                                If xml.GetElementsByTagName("MaximumHours").Count > 0 AndAlso xml.GetElementsByTagName("MaximumHours")(0).InnerText = "0" Then
                                    TextBox28.Text = "在庫あり。"
                                Else

                                    If xml.GetElementsByTagName("MinimumHours").Count > 0 Then
                                        Dim mini As Short = xml.GetElementsByTagName("MinimumHours")(0).InnerText
                                        Dim maxi As Short = xml.GetElementsByTagName("MaximumHours")(0).InnerText
                                        ' Hours are shown in the largest unit that divides them
                                        ' exactly: equal values of 72 give 3 days, 168 gives 1
                                        ' week, and 30 stays 30 hours. For a range both ends must
                                        ' divide, so 24 to 48 gives 1～2 days and 24 to 168 is
                                        ' shown in days as 1～7.
                                        If mini = maxi Then
                                            If maxi Mod 168 = 0 Then
                                                TextBox28.Text = "通常" + (maxi / 168).ToString + "週間以内に発送します。"
                                            ElseIf maxi Mod 24 = 0 Then
                                                TextBox28.Text = "通常" + (maxi / 24).ToString + "日以内に発送します。"
                                            Else
                                                TextBox28.Text = "通常" + CStr(maxi) + "時間以内に発送します。"
                                            End If
                                        Else
                                            If maxi Mod 168 = 0 And mini Mod 168 = 0 Then
                                                TextBox28.Text = "通常" + (mini / 168).ToString + "～" + (maxi / 168).ToString + "週間以内に発送します。"
                                            ElseIf maxi Mod 24 = 0 And mini Mod 24 = 0 Then
                                                TextBox28.Text = "通常" + (mini / 24).ToString + "～" + (maxi / 24).ToString + "日以内に発送します。"
                                            Else
                                                TextBox28.Text = "通常" + CStr(mini) + "～" + CStr(maxi) + "時間以内に発送します。"
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        ElseIf xml.GetElementsByTagName("AvailabilityType")(0).InnerText = "unknown" Then
                            TextBox28.Text = "お取り寄せ"
                        ElseIf xml.GetElementsByTagName("AvailabilityType")(0).InnerText = "futuredate" Then
                            TextBox28.Text = "予約商品"
                        End If
                    End If
                End If  'stock=1終了

                ' Anything left empty falls back to the Availability text, then to the used and
                ' collectible counts. Any used or collectible offer gives the seller-shipping
                ' text, none gives the no-stock text, and a missing TotalUsed gives "-".
                If TextBox28.Text = "" Then
                    If xml.GetElementsByTagName("Availability").Count > 0 Then
                        TextBox28.Text = xml.GetElementsByTagName("Availability")(0).InnerText
                    Else
                        If xml.GetElementsByTagName("TotalUsed").Count > 0 Then
                            If CShort(xml.GetElementsByTagName("TotalUsed")(0).InnerText) > 0 Then
                                TextBox28.Text = "出品者から通常2営業日以内に発送します。"
                            Else
                                If CShort(xml.GetElementsByTagName("TotalCollectible")(0).InnerText) > 0 Then
                                    TextBox28.Text = "出品者から通常2営業日以内に発送します。"
                                Else
                                    TextBox28.Text = "在庫情報なし。"
                                End If
                            End If
                        Else
                            TextBox28.Text = "-"
                        End If
                    End If
                End If

                'フォーカス 
                Button3.Focus()

                '自動コード生成
                If actexport = True Then
                    ' With actexport on, the tag is generated straight after a successful fetch.
                    Button3.PerformClick()
                End If

            Else

                ' An error response is parsed only to read its first Message element, which is
                ' shown to the user while xmlcode is cleared. Without such an element, a generic
                ' error is shown.
                Dim xml As New Xml.XmlDocument
                xml.XmlResolver = Nothing
                Dim xmlist As Xml.XmlNodeList
                Try
                    xml.LoadXml(xmlcode)
                Catch ex As System.IO.FileNotFoundException
                    MessageBox.Show("データの取得に失敗しました", "失敗")
                Catch ex As Xml.XmlException
                    MessageBox.Show(ex.ToString(), "エラー通知")
                End Try
                xmlist = xml.GetElementsByTagName("Message")

                If xmlist.Count > 0 Then
                    Dim errtex As String = xmlist(0).InnerText
                    TextBox1.Focus()
                    MessageBox.Show(errtex, "amazonからのメッセージ")
                    xmlcode = ""
                Else
                    '一応
                    MessageBox.Show("amazonからエラーが返されました" + vbCr + "時間を置いてから再度取得してください", "amazonエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        End If
    End Sub

    'ASIN欄にてEnter
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the code box starts a fetch; Handled stops the box from processing the key
        ' itself.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub

    'ダブルクリックでコピー
    Private Sub Label1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDoubleClick
        ' Double-clicking the label copies the code. The second argument keeps the data on the
        ' clipboard after the program exits.
        Dim cp As IDataObject
        cp = New DataObject(TextBox1.Text)
        Clipboard.SetDataObject(cp, True)
    End Sub

    'URL、画像URL、開く
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Only text starting with "http" is opened, so the "-" and "※" markers are rejected with a
        ' message. With browser set to "user", the link opens in the configured program.
        If TextBox10.Text.StartsWith("http") Then
            If browser = "user" Then
                Dim browsertxt As String = filepath_browser
                If browsertxt Is Nothing Then browsertxt = ""
                Process.Start(browsertxt, TextBox10.Text)
            Else
                Process.Start(TextBox10.Text)
            End If
        Else
            MessageBox.Show("URLがありません", "注意")
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The image URL box follows the same rule as the product link.
        If TextBox17.Text.StartsWith("http") Then
            If browser = "user" Then
                Dim browsertxt As String = filepath_browser
                If browsertxt Is Nothing Then browsertxt = ""
                Process.Start(browsertxt, TextBox17.Text)
            Else
                Process.Start(TextBox17.Text)
            End If
        Else
            MessageBox.Show("URLがありません", "注意")
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Opens the template chooser modally, with this form as owner.
        SelectTemplateForm.ShowDialog(Me)
    End Sub



    'タグ表記を作成(Amazonの注意文あり)
    'インテリジェントタグ
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A fetch must come first: xmlcode stays empty until Button1 succeeds.
        If xmlcode = "" Then
            MessageBox.Show("データが読み込まれていません" + vbCr + "先に「データ取得」ボタンを実行してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim readtext As String = ""

        'テンプレートが無い場合
        If Not System.IO.File.Exists(_templatePath) Then
            ' A missing template sends the user to the picker and stops here, so generation must
            ' be started again.
            MessageBox.Show(_templatePath + "がありません" + vbCr + "テンプレートファイルの設定をご確認ください", "ご確認ください", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TPSToolStripMenuItem.PerformClick()
            Exit Sub
        End If

        RichTextBox1.Text = ""
        ' The template is read line by line through legacy file number 1. Lines starting with an
        ' apostrophe are dropped as template comments, and every kept line ends with CRLF.
        FileOpen(1, _templatePath, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        Dim ree As String
        While Not EOF(1)
            ree = LineInput(1)
            If Not ree.StartsWith("'") Then
                readtext += ree + vbCrLf
            End If
        End While
        ' File number 1 is closed before any replacement, so the next generation can open it
        ' again.
        FileClose(1)

        'テキストの置き換え
        '↓と継続
        readtext = readtext.Replace("{アソシエイトID}", TextBox2.Text)

        ' Each token is a whole braced name, so {作者} never matches inside {作者種別} and {URL} never
        ' matches inside {画像URL}.
        readtext = readtext.Replace("{品名}", TextBox4.Text)
        readtext = readtext.Replace("{作者}", TextBox5.Text)
        readtext = readtext.Replace("{作者種別}", TextBox6.Text)

        'クレジットに値がある場合
        If Not creditBR Then
            ' Without creditBR the lists go in with their " , " separators; with it, each
            ' separator becomes <br />. {クレジットまたは作者} uses the credit when there is one, and
            ' "author(label)" otherwise.
            readtext = readtext.Replace("{クレジット}", TextBox16.Text)
            readtext = readtext.Replace("{出演者}", actorList)
            readtext = readtext.Replace("{参加アーティスト}", artistList)
            readtext = readtext.Replace("{曲目}", trackList)

            If TextBox16.Text <> "-" Then
                readtext = readtext.Replace("{クレジットまたは作者}", TextBox16.Text)
            Else
                readtext = readtext.Replace("{クレジットまたは作者}", TextBox5.Text + "(" + TextBox6.Text + ")")
            End If

        Else
            readtext = readtext.Replace("{クレジット}", TextBox16.Text.Replace(" , ", "<br />"))
            readtext = readtext.Replace("{出演者}", actorList.Replace(" , ", "<br />"))
            readtext = readtext.Replace("{参加アーティスト}", artistList.Replace(" , ", "<br />"))
            readtext = readtext.Replace("{曲目}", trackList.Replace(" , ", "<br />"))

            If TextBox16.Text <> "-" Then
                readtext = readtext.Replace("{クレジットまたは作者}", TextBox16.Text.Replace(" , ", "<br />"))
            Else
                readtext = readtext.Replace("{クレジットまたは作者}", TextBox5.Text + "(" + TextBox6.Text + ")")
            End If
        End If

        readtext = readtext.Replace("{ジャンル}", TextBox24.Text)
        readtext = readtext.Replace("{メディア}", TextBox7.Text)

        '定価取り消し線
        If TextBox21.Text <> "-" AndAlso disS = True Then
            ' The list price is struck through only when a discount exists and disS is on.
            readtext = readtext.Replace("{定価}", "<s>" + TextBox8.Text + "</s>")
        Else
            readtext = readtext.Replace("{定価}", TextBox8.Text)
        End If

        readtext = readtext.Replace("{発売日}", TextBox9.Text)
        readtext = readtext.Replace("{会社}", TextBox12.Text)
        readtext = readtext.Replace("{会社種別}", TextBox13.Text)

        'URL
        readtext = readtext.Replace("{URL}", TextBox10.Text)

        '発送可能時期
        readtext = readtext.Replace("{発送可能時期}", TextBox28.Text)

        '中古価格
        readtext = readtext.Replace("{中古価格}", TextBox29.Text)

        readtext = readtext.Replace("{ポイント}", TextBox3.Text)
        readtext = readtext.Replace("{ポイント率}", TextBox11.Text)
        readtext = readtext.Replace("{ISBN/ASINコード}", _asinCode)
        readtext = readtext.Replace("{EAN}", ean)
        ' The date token is the first ten characters of today's default date string, which is
        ' exactly the date for a culture that writes a four-digit year and a two-digit month and
        ' day. The time token is the hh:mm part of the time of day, for example "09:05".
        readtext = readtext.Replace("{今日の日付}", Date.Now.Date.ToString.Substring(0, 10))
        readtext = readtext.Replace("{今の時刻}", Date.Now.TimeOfDay.ToString.Substring(0, 5))

        ' The "※" prefix and the "×" marks set by Button1 mean there is no image. With noimage on,
        ' the configured fallback URL and sizes are inserted; otherwise these tokens become empty.
        If TextBox17.Text.StartsWith("※") Then
            If noimage = True Then
                readtext = readtext.Replace("{画像URL}", noimageurl)
            Else
                readtext = readtext.Replace("{画像URL}", "")
            End If
        Else
            readtext = readtext.Replace("{画像URL}", TextBox17.Text)
        End If

        If TextBox18.Text = "×" Then
            If noimage = True Then
                readtext = readtext.Replace("{画像幅}", noimage_w)
            Else
                readtext = readtext.Replace("{画像幅}", "")
            End If
        Else
            readtext = readtext.Replace("{画像幅}", TextBox18.Text)
        End If

        If TextBox19.Text = "×" Then
            If noimage = True Then
                readtext = readtext.Replace("{画像高さ}", noimage_h)
            Else
                readtext = readtext.Replace("{画像高さ}", "")
            End If
        Else
            readtext = readtext.Replace("{画像高さ}", TextBox19.Text)
        End If

        ' With disFC on, the sale price, discount and rate are wrapped in <font color=...> using
        ' discolor, and the sale price is wrapped only when a discount exists. A "-" value becomes
        ' empty text in both branches.
        If disFC = True Then
            If TextBox22.Text = "-" Then
                readtext = readtext.Replace("{売価}", "")
            ElseIf TextBox21.Text = "-" Then
                readtext = readtext.Replace("{売価}", TextBox22.Text)
            Else
                readtext = readtext.Replace("{売価}", "<font color=" + ControlChars.Quote + discolor + ControlChars.Quote + ">" + TextBox22.Text + "</font>")
            End If

            If TextBox21.Text = "-" Then
                readtext = readtext.Replace("{値引き額}", "")
            Else
                readtext = readtext.Replace("{値引き額}", "<font color=" + ControlChars.Quote + discolor + ControlChars.Quote + ">" + TextBox21.Text + "</font>")
            End If
            If TextBox20.Text = "-" Then
                readtext = readtext.Replace("{値引き率}", "")
            Else
                readtext = readtext.Replace("{値引き率}", "<font color=" + ControlChars.Quote + discolor + ControlChars.Quote + ">" + TextBox20.Text + "</font>")
            End If
        Else
            If TextBox22.Text = "-" Then
                readtext = readtext.Replace("{売価}", "")
            Else
                readtext = readtext.Replace("{売価}", TextBox22.Text)
            End If

            If TextBox21.Text = "-" Then
                readtext = readtext.Replace("{値引き額}", "")
            Else
                readtext = readtext.Replace("{値引き額}", TextBox21.Text)
            End If
            If TextBox20.Text = "-" Then
                readtext = readtext.Replace("{値引き率}", "")
            Else
                readtext = readtext.Replace("{値引き率}", TextBox20.Text)
            End If
        End If

        'タグ表示
        ' Every backslash in the finished text becomes "&yen;", including backslashes that come
        ' from the template.
        readtext = readtext.Replace("\", "&yen;")
        ' The plain tag goes into the box first; its Rtf is then read back so colours can be
        ' added.
        RichTextBox1.Text = readtext

        '画像の場所を色分け
        Dim mytext As String
        mytext = RichTextBox1.Rtf

        ' A colour table with two colours is inserted before \viewkind. Colour 1 marks markup from
        ' "<" to ">", and colour 2 marks a quoted address starting with "http" up to a recognised
        ' ending such as .jpg", nosim" or html", where \cf0\cf1 switches back to the markup
        ' colour.
        mytext = Replace(mytext, "\viewkind", "{\colortbl ;\red60\green100\blue255;\red255\green120\blue120;}" + vbCrLf + "\viewkind")
        mytext = Replace(mytext, "<", "\cf1 <")
        mytext = Replace(mytext, ">", ">\cf0 ")
        mytext = Replace(mytext, ControlChars.Quote + "http", "\cf2 " + ControlChars.Quote + "http")
        mytext = Replace(mytext, ".jpg" + """", ".jpg" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, ".gif" + """", ".gif" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, ".png" + """", ".png" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "nosim" + """", "nosim" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "-22" + """", "-22" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "/" + """", "/" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "html" + """", "html" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "htm" + """", "htm" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "cgi" + """", "cgi" + """" + "\cf0\cf1 ")
        mytext = Replace(mytext, "php" + """", "php" + """" + "\cf0\cf1 ")

        ' Only the display changes. RichTextBox1.Text stays the plain generated tag, and preview
        ' and copy both use it. Where the round trip changes the text itself (Mono writes
        ' non-ASCII characters into Rtf in a form it reads back wrongly), the plain tag is put back
        ' without colours; line breaks may change on the way and don't count.
        RichTextBox1.Rtf = mytext
        If RichTextBox1.Text.Replace(vbCr, "").Replace(vbLf, "") <> readtext.Replace(vbCr, "").Replace(vbLf, "") Then RichTextBox1.Text = readtext

        'フォーカス 
        Button2.Focus()

        '自動プレビュー
        If aftertag = True Then
            ' Preview runs before the copy because the copy step may end the process with End when
            ' actup is set.
            Button7.PerformClick()
        End If
        'クリップボードにコピー
        If actcopy = True Then
            Button2.PerformClick()
        End If
    End Sub

    'クレジット表示
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Empty or "-" credit text means there is no credit to show.
        If TextBox16.Text = "" Or TextBox16.Text = "-" Then
            MessageBox.Show("クレジット情報はありません", "クレジット情報")
        Else
            MessageBox.Show(TextBox16.Text, "クレジット情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    'プレビュー
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim previewHeader As String = ""
        Dim previewFooter As String = ""

        ' For .txt templates the tag is placed between the contents of preview1.txt and
        ' preview2.txt; for any other template it is written alone. Either way preview.html is
        ' rewritten and opened, in the program at BrowserPath when Browser is not "default".
        If _templatePath.EndsWith("txt") Then
            If System.IO.File.Exists(filepath + "\preview\preview1.txt") Then
                If System.IO.File.Exists(filepath + "\preview\preview2.txt") Then
                    Dim sr1 As New System.IO.StreamReader(filepath + "\preview\preview1.txt")
                    previewHeader = sr1.ReadToEnd()
                    sr1.Close()
                    Dim sr2 As New System.IO.StreamReader(filepath + "\preview\preview2.txt")
                    previewFooter = sr2.ReadToEnd()
                    sr2.Close()
                    ' CreateText followed by Close creates or truncates the file, so OpenWrite
                    ' starts on an empty file and none of the old content remains past the new
                    ' text.
                    System.IO.File.CreateText(filepath + "\preview\preview.html").Close()
                    Dim previewStream As System.IO.FileStream = System.IO.File.OpenWrite(filepath + "\preview\preview.html")
                    Dim previewWriter As New System.IO.StreamWriter(previewStream)
                    previewWriter.WriteLine(previewHeader + RichTextBox1.Text + previewFooter)
                    previewWriter.Flush()
                    previewWriter.Close()

                    If My.Settings.Browser = "default" Then
                        Process.Start(filepath + "\preview\preview.html")
                    Else
                        Dim br As String = My.Settings.BrowserPath
                        If br Is Nothing Then br = ""

                        ' The path is quoted so that a program folder containing spaces stays a
                        ' single argument.
                        Process.Start(br, """" + filepath + "\preview\preview.html" + """")
                    End If
                Else
                    MessageBox.Show(filepath + "\preview\preview2.txtががありません" + vbCr + "ファイル構成を確認してください", "注意")
                End If
            Else
                MessageBox.Show(filepath + "\preview\preview1.txtががありません" + vbCr + "ファイル構成を確認してください", "注意")
            End If
        Else
            System.IO.File.CreateText(filepath + "\preview\preview.html").Close()
            Dim previewStream As System.IO.FileStream = System.IO.File.OpenWrite(filepath + "\preview\preview.html")
            Dim previewWriter As New System.IO.StreamWriter(previewStream)
            ' The file has just been emptied, so seeking to the end writes from the start.
            previewWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)
            previewWriter.WriteLine(RichTextBox1.Text)
            previewWriter.Flush()
            previewWriter.Close()
            If My.Settings.Browser = "default" Then
                Process.Start(filepath + "\preview\preview.html")
            Else
                Dim br As String = My.Settings.BrowserPath
                If br Is Nothing Then br = ""
                Process.Start(br, """" + filepath + "\preview\preview.html" + """")
            End If

        End If

    End Sub

    'クリップボードにコピー
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Copies the plain tag text; the second argument keeps it on the clipboard after the
        ' program exits.
        Dim cp As IDataObject
        cp = New DataObject(RichTextBox1.Text)
        Clipboard.SetDataObject(cp, True)
        If actmini = False Then
            MessageBox.Show("生成されたタグをコピーしました", "アマザー")
        Else
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
        End If

        ' End stops the process at once without running any further Visual Basic code, so on this
        ' path the FormClosing handler that stores the image size and drop-window state does not
        ' run. Otherwise, miniB minimises the form.
        If actup = True Then
            'アプリケーション終了
            End
        ElseIf miniB = True Then
            'minimize
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    'フォームを閉じる前に
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only these two values are written back to the settings here: the image size chosen by
        ' the radio buttons and whether the drop window is checked.
        My.Settings.imageSize = Me._imageSize
        My.Settings.DropCheck = DropCheckToolStripMenuItem.Checked
    End Sub

End Class
