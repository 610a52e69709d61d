''' <summary>
''' Edits the application's user settings in a dialog: Load copies My.Settings into the controls,
''' the change handlers enable or disable dependent controls, and SetAllConf copies the controls
''' back into My.Settings and into parts of MainForm. OK (Button1) and export (Button4) both call
''' SetAllConf and then MainForm.LoadSettings, while Button2 closes without storing. Export writes a
''' subset of My.Settings to a .am file beside the executable as one line of values separated by
''' numbered markers; import reads such a file into importedText, pulls each value out with
''' ImportedField, and writes it straight into My.Settings and the controls. Several combo boxes map
''' to stored codes by their exact Japanese text, so those strings must match across Load,
''' SetAllConf and import. DropForm stops being topmost while the dialog is open and is made topmost
''' again when it closes.
''' </summary>
Public Class SettingsForm

    'インポートした設定ファイルの内容
    Dim importedText As String = ""

    ''*****************************************************************
    '' フォームのロード
    ''*****************************************************************
    Private Sub SettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load only fills controls from My.Settings. Nothing is stored until SetAllConf runs from
        ' OK or export, although import writes to My.Settings directly.
        TextBox1.Text = My.Settings.amazonID
        ComboBox1.Text = My.Settings.disColor
        ComboBox2.Text = My.Settings.noImage_URL
        TextBox18.Text = My.Settings.noImage_width
        TextBox19.Text = My.Settings.noImage_height
        ' Width and Height are Integers and become text by implicit conversion. SetAllConf reads
        ' these two boxes back with IsNumeric and CInt.
        TextBox4.Text = My.Settings.sizeForm1.Width
        TextBox5.Text = My.Settings.sizeForm1.Height
        TextBox2.Text = My.Settings.SearchBrowserPath
        TextBox3.Text = My.Settings.BrowserPath
        TextBox6.Text = My.Settings.awsAccesskey
        TextBox7.Text = My.Settings.awsSecretkey
        TextBox8.Text = My.Settings.imageEnd

        '商品検索で開くブラウザ

        If My.Settings.SearchBrowser = "am" Then
            ComboBox4.Text = "アマザー用ブラウザ"
        ElseIf My.Settings.SearchBrowser = "user" Then
            ComboBox4.Text = "指定するブラウザ"
        Else
            ComboBox4.Text = "標準のブラウザ"
        End If

        'プレビューブラウザ
        If My.Settings.Browser = "user" Then
            ComboBox8.Text = "指定するブラウザ"
        Else
            ComboBox8.Text = "標準のブラウザ"
        End If

        ' URLType 0 shows the simple URL. Any other number shows the Amazon-generated URL.
        ' SetAllConf stores only 0 or 1.
        If My.Settings.URLType = 0 Then
            ComboBox5.Text = "シンプルなURL"
        Else
            ComboBox5.Text = "Amazonが生成するURL"
        End If

        ' YenPercent and stock (below) are stored as 1 or 0. Only 1 selects the first entry, so
        ' any other number reads as the second.
        If My.Settings.YenPercent = 1 Then
            ComboBox6.Text = "単位を付ける"
        Else
            ComboBox6.Text = "単位を付けない"
        End If

        If My.Settings.stock = 1 Then
            ComboBox7.Text = "在庫状況"
        Else
            ComboBox7.Text = "発送可能時期（従来の表記）"
        End If

        CheckBox1.Checked = My.Settings.check1
        CheckBox2.Checked = My.Settings.check2
        CheckBox3.Checked = My.Settings.check3
        CheckBox4.Checked = My.Settings.afterCopy
        CheckBox5.Checked = My.Settings.copyDialogue
        CheckBox6.Checked = My.Settings.disS

        ' When the font-color option is off, the color combo and its label start disabled.
        ' CheckBox7_CheckedChanged keeps them in step afterwards.
        If My.Settings.disFC = True Then
            CheckBox7.Checked = True
        Else
            CheckBox7.Checked = False
            ComboBox1.Enabled = False
            Label3.Enabled = False
        End If

        CheckBox8.Checked = My.Settings.creditBRCheck

        ' When the no-image option is off, its labels and size boxes start disabled.
        ' CheckBox9_CheckedChanged also switches ComboBox2.
        If My.Settings.noImage = True Then
            CheckBox9.Checked = True
        Else
            CheckBox9.Checked = False
            Label8.Enabled = False
            Label12.Enabled = False
            Label16.Enabled = False
            TextBox18.Enabled = False
            TextBox19.Enabled = False
        End If
        CheckBox10.Checked = My.Settings.miniCheck
        CheckBox11.Checked = My.Settings.afterTag
        CheckBox12.Checked = My.Settings.Format
        CheckBox13.Checked = My.Settings.alwaysDrop
        CheckBox14.Checked = My.Settings.imageConfig

        ' loadSize 1 means a user-given startup size, so only that case leaves the size boxes and
        ' the two size buttons usable. Both 2 (minimized) and any other value disable them.
        If My.Settings.loadSize = 1 Then
            ComboBox9.Text = "指定する"
        ElseIf My.Settings.loadSize = 2 Then
            ComboBox9.Text = "最小化"
            TextBox4.Enabled = False
            TextBox5.Enabled = False
            Label14.Enabled = False
            Label18.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
        Else
            ComboBox9.Text = "指定しない"
            TextBox4.Enabled = False
            TextBox5.Enabled = False
            Label14.Enabled = False
            Label18.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
        End If

        ComboBox1.Text = My.Settings.disColor
        ' The drop window stops being topmost so it cannot cover this dialog.
        ' SettingsForm_FormClosed sets it back.
        DropForm.TopMost = False


    End Sub

    ''*****************************************************************
    '' チェックボックスの状態を確認して他の操作の可不可を設定
    ''*****************************************************************

    'font色指定の有効/無効を切り替える
    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged

        ' Enables the color choice only while font coloring is on. ComboBox1's text is kept either
        ' way and is still stored by SetAllConf.
        If CheckBox7.Checked = True Then
            ComboBox1.Enabled = True
            Label3.Enabled = True

        Else
            ComboBox1.Enabled = False
            Label3.Enabled = False

        End If
    End Sub

    '指定した画像の場合にコンボボックスを有効化する
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        ' Enables the image name and its width and height only while the no-image option is on.
        If CheckBox9.Checked = True Then
            ComboBox2.Enabled = True
            Label8.Enabled = True
            Label12.Enabled = True
            Label16.Enabled = True
            TextBox18.Enabled = True
            TextBox19.Enabled = True
        Else
            ComboBox2.Enabled = False
            Label8.Enabled = False
            Label12.Enabled = False
            Label16.Enabled = False
            TextBox18.Enabled = False
            TextBox19.Enabled = False
        End If
    End Sub

    '画像URLのアンダーバー以下の指定を有効化
    Private Sub CheckBox14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        ' Enables the editable image-URL ending (TextBox8) only while the image option is on.
        If CheckBox14.Checked = True Then
            TextBox8.Enabled = True
            Label29.Enabled = True
        Else
            TextBox8.Enabled = False
            Label29.Enabled = False
        End If
    End Sub

    '起動時のサイズが指定可の場合サイズ変更を有効化
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        ' Compares display text, not index, so the string must match the ones used in Load and
        ' SetAllConf exactly. Only "指定する" unlocks size editing.
        If ComboBox9.Text = "指定する" Then
            TextBox4.Enabled = True
            TextBox5.Enabled = True
            Label14.Enabled = True
            Label18.Enabled = True
            Button6.Enabled = True
            Button7.Enabled = True
        Else
            TextBox4.Enabled = False
            TextBox5.Enabled = False
            Label14.Enabled = False
            Label18.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False

        End If
    End Sub

    '商品検索で開くブラウザの種類
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' The browser path box and its browse button work only for the user-specified choice. The
        ' other two choices ignore TextBox2.
        If ComboBox4.Text = "指定するブラウザ" Then
            TextBox2.Enabled = True
            Button8.Enabled = True
        Else
            TextBox2.Enabled = False
            Button8.Enabled = False
        End If
    End Sub
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' Same rule for the preview browser: TextBox3 and Button9 apply only when a specific
        ' browser is chosen.
        If ComboBox8.Text = "指定するブラウザ" Then
            TextBox3.Enabled = True
            Button9.Enabled = True
        Else
            TextBox3.Enabled = False
            Button9.Enabled = False
        End If
    End Sub

    ''*****************************************************************
    '' コンボボックスで選択された画像サイズをテキストボックスに反映
    ''*****************************************************************
    Private Sub ComboBox2_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedValueChanged
        ' Picking one of the three known images fills in its size, for example "noimage_m.gif"
        ' gives 100 wide by 160 high. Any other name leaves the boxes as they are, so custom sizes
        ' survive.
        Select Case ComboBox2.Text
            Case "noimage_s.gif"
                TextBox18.Text = "50"
                TextBox19.Text = "80"
            Case "noimage_m.gif"
                TextBox18.Text = "100"
                TextBox19.Text = "160"
            Case "noimage_l.gif"
                TextBox18.Text = "350"
                TextBox19.Text = "560"
        End Select

    End Sub

    '' デフォルトサイズに戻す
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Restores a fixed 585 by 555 startup size, the same pair import falls back to when the
        ' file has no usable sizeForm1 values.
        TextBox4.Text = "585"
        TextBox5.Text = "555"

    End Sub

    '' 現在のサイズを適用
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Copies the main window's current size. The values only become the stored startup size
        ' when SetAllConf runs.
        TextBox4.Text = MainForm.Width
        TextBox5.Text = MainForm.Height

    End Sub
    ''*****************************************************************
    '' すべてチェックを押す
    ''*****************************************************************
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' Turns on the five option boxes 1 to 5 and turns off 10 and 11. Other check boxes are not
        ' changed.
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True
        CheckBox10.Checked = False
        CheckBox11.Checked = False

    End Sub

    '' 設定反映(
    ''TextBox1・ComboBox1・ComboBox2・TextBox18・TextBox4・TextBox5・TextBox2・TextBox3・ComboBox4・ComboBox8・TextBox6・TextBox7・TextBox8・ComboBox5・ComboBox6・ComboBox7・CheckBox1・CheckBox2・CheckBox3・CheckBox4・CheckBox5・CheckBox6・CheckBox7・CheckBox8・CheckBox9・CheckBox10・CheckBox11・ComboBox9・CheckBox13・CheckBox14)
    ''*****************************************************************

    Private Sub SetAllConf()

        ' The associate ID is also pushed into MainForm.TextBox2 at once, so the main window shows
        ' it without waiting for LoadSettings.
        My.Settings.amazonID = TextBox1.Text
        MainForm.TextBox2.Text = TextBox1.Text

        My.Settings.disColor = ComboBox1.Text
        My.Settings.noImage_URL = ComboBox2.Text
        ' A size box left empty or holding text that is not a number keeps the stored size.
        If IsNumeric(TextBox18.Text) Then My.Settings.noImage_width = CShort(TextBox18.Text)
        If IsNumeric(TextBox19.Text) Then My.Settings.noImage_height = CShort(TextBox19.Text)
        ' Both size boxes must be numeric, or the stored size is left alone. IsNumeric accepts
        ' decimals, so "100.5" passes and CShort or CInt rounds it to the even neighbour, 100.
        If IsNumeric(TextBox4.Text) And IsNumeric(TextBox5.Text) Then My.Settings.sizeForm1 = New Size(CInt(TextBox4.Text), CInt(TextBox5.Text))
        My.Settings.SearchBrowserPath = TextBox2.Text
        My.Settings.BrowserPath = TextBox3.Text
        My.Settings.awsAccesskey = TextBox6.Text
        My.Settings.awsSecretkey = TextBox7.Text
        My.Settings.imageEnd = TextBox8.Text

        '商品検索で開くブラウザ

        If ComboBox4.Text = "アマザー用ブラウザ" Then
            My.Settings.SearchBrowser = "am"
        ElseIf ComboBox4.Text = "指定するブラウザ" Then
            My.Settings.SearchBrowser = "user"
        Else
            My.Settings.SearchBrowser = "default"
        End If

        'プレビューブラウザ
        If ComboBox8.Text = "指定するブラウザ" Then
            My.Settings.Browser = "user"
        Else
            My.Settings.Browser = "default"
        End If

        'URLのタイプ
        If ComboBox5.Text = "シンプルなURL" Then
            My.Settings.URLType = 0
        Else
            My.Settings.URLType = 1
        End If

        ' Only the exact "with unit" text stores 1, and anything else stores 0. Load and import
        ' read only 1 as that entry.
        If ComboBox6.Text = "単位を付ける" Then
            My.Settings.YenPercent = 1
        Else
            My.Settings.YenPercent = 0
        End If

        If ComboBox7.Text = "在庫状況" Then
            My.Settings.stock = 1
        Else
            My.Settings.stock = 0
        End If

        My.Settings.check1 = CheckBox1.Checked
        My.Settings.check2 = CheckBox2.Checked
        My.Settings.check3 = CheckBox3.Checked
        My.Settings.afterCopy = CheckBox4.Checked
        My.Settings.copyDialogue = CheckBox5.Checked
        My.Settings.disS = CheckBox6.Checked
        ' disFC is stored from the check box even when ComboBox1 is disabled, and disColor above
        ' is stored regardless of this flag.
        My.Settings.disFC = CheckBox7.Checked
        My.Settings.creditBRCheck = CheckBox8.Checked
        My.Settings.noImage = CheckBox9.Checked
        My.Settings.miniCheck = CheckBox10.Checked
        My.Settings.afterTag = CheckBox11.Checked
        My.Settings.Format = CheckBox12.Checked

        ' Combo text to loadSize: "指定する" becomes 1 and "最小化" becomes 2. Anything else becomes 0,
        ' which Load shows as "指定しない".
        If ComboBox9.Text = "指定する" Then
            My.Settings.loadSize = 1
        ElseIf ComboBox9.Text = "最小化" Then
            My.Settings.loadSize = 2
        Else
            My.Settings.loadSize = 0

        End If
        'ドロップウインドウの挙動
        My.Settings.alwaysDrop = CheckBox13.Checked

        ' With always-drop on, the drop window is shown if hidden, and the main menu item is
        ' checked and locked so it cannot be switched off. Turning always-drop off unlocks the
        ' item but leaves the window as it is.
        If CheckBox13.Checked = True Then
            If DropForm.Visible = False Then
                DropForm.Show()
                MainForm.DropCheckToolStripMenuItem.Checked = True
            End If
            MainForm.DropCheckToolStripMenuItem.Enabled = False
        Else
            MainForm.DropCheckToolStripMenuItem.Enabled = True
        End If

        '画像URLの指定を有効化するかどうか
        My.Settings.imageConfig = CheckBox14.Checked
    End Sub

    ''*****************************************************************
    '' 現在の設定をエクスポートする
    ''*****************************************************************

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Export files go in the folder of the running assembly, the same folder the import dialog
        ' opens in.
        Dim filePath As String = System.IO.Path.GetDirectoryName( _
System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim ExportStr As String
        Dim Reply As String
        Dim FBS As String = ""
        Dim BadStr As Char() = System.IO.Path.GetInvalidFileNameChars
        '使用できるファイル名が決まるまで繰り返す
        Do While FBS = ""
            Reply = InputBox("現在適用されている設定をエクスポートします" & vbCrLf _
                    & vbCrLf & "設定を保存するファイルに名前をつけてください", "設定のエクスポート", DateString)
            If Reply <> "" Then
                ' GetInvalidFileNameChars covers the characters listed in the message and control
                ' characters too. Any one of them in the reply rejects the name.
                If Reply.IndexOfAny(BadStr) > -1 Then
                    MessageBox.Show("これらの文字はファイル名に使えません" & vbCrLf & _
                                    "\　/　:　*　?　""　<　>　|", "作成できません")
                ElseIf System.IO.File.Exists(filePath & "\" & Reply & ".am") = True Then
                    If MessageBox.Show("同名のファイルがあります" & vbCrLf & "上書きしますか？", _
                                       "すでに存在するファイル名です", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        FBS = "\" & Reply & ".am"
                    End If
                Else
                    FBS = "\" & Reply & ".am"
                End If
            Else
                Exit Sub '返答が無かった場合終了
            End If
        Loop

        ' 全ての設定を一括で行う処理
        Call SetAllConf()

        ' Runs before ExportStr is built, which also reads MainForm._imageSize and the drop menu
        ' item's check state.
        MainForm.LoadSettings()

        ' The associate ID comes before marker 0, and every later value is followed by the next
        ' marker. The value after marker k is therefore read back with ImportedField(k). Import
        ' reads them in this same order, so a new field must go at the end with a new closing
        ' marker after it. Booleans are written as "True" or "False". Field 7 is the main menu
        ' item's check state. templatePath, the image size, SearchPage and the sizeForm5/sizeForm4
        ' values are not edited in this dialog.
        ExportStr = My.Settings.amazonID & "(*^_^*)0&" _
            & My.Settings.templatePath & "(*^_^*)1&" _
            & MainForm._imageSize & "(*^_^*)2&" _
            & My.Settings.check1 & "(*^_^*)3&" _
            & My.Settings.check2 & "(*^_^*)4&" _
            & My.Settings.check3 & "(*^_^*)5&" _
            & My.Settings.afterCopy & "(*^_^*)6&" _
            & MainForm.DropCheckToolStripMenuItem.Checked & "(*^_^*)7&" _
            & My.Settings.copyDialogue & "(*^_^*)8&" _
            & My.Settings.disColor & "(*^_^*)9&" _
            & My.Settings.disS & "(*^_^*)10&" _
            & My.Settings.disFC & "(*^_^*)11&" _
            & My.Settings.creditBRCheck & "(*^_^*)12&" _
            & My.Settings.noImage & "(*^_^*)13&" _
            & My.Settings.noImage_URL & "(*^_^*)14&" _
            & My.Settings.noImage_width & "(*^_^*)15&" _
            & My.Settings.noImage_height & "(*^_^*)16&" _
            & My.Settings.SearchPage & "(*^_^*)17&" _
            & My.Settings.sizeForm5.Width & "(*^_^*)18&" _
            & My.Settings.sizeForm5.Height & "(*^_^*)19&" _
            & My.Settings.sizeForm4.Width & "(*^_^*)20&" _
            & My.Settings.sizeForm4.Height & "(*^_^*)21&" _
            & My.Settings.SearchBrowser & "(*^_^*)22&" _
            & My.Settings.miniCheck & "(*^_^*)23&" _
            & My.Settings.URLType & "(*^_^*)24&" _
            & My.Settings.afterTag & "(*^_^*)25&" _
            & My.Settings.loadSize & "(*^_^*)26&" _
            & My.Settings.sizeForm1.Width & "(*^_^*)27&" _
            & My.Settings.sizeForm1.Height & "(*^_^*)28&" _
            & My.Settings.YenPercent & "(*^_^*)29&" _
            & My.Settings.stock & "(*^_^*)30&" _
            & My.Settings.SearchBrowserPath & "(*^_^*)31&" _
            & My.Settings.Browser & "(*^_^*)32&" _
            & My.Settings.BrowserPath & "(*^_^*)33&" _
            & My.Settings.Format & "(*^_^*)34&" _
            & My.Settings.alwaysDrop & "(*^_^*)35&" _
            & My.Settings.awsAccesskey & "(*^_^*)36&" _
            & My.Settings.awsSecretkey & "(*^_^*)37&" _
            & My.Settings.imageConfig & "(*^_^*)38&" _
            & My.Settings.imageEnd & "(*^_^*)39&"

        '指定された名前で保存
        Dim sw As New System.IO.StreamWriter(filePath & FBS, False, System.Text.Encoding.Default)
        ' Opening with append False creates the file or empties an existing one. The seek to the
        ' end below therefore starts at offset zero, and an overwritten file holds only the new
        ' line.
        sw.Close()
        '上書き/追記
        Dim Fs As System.IO.FileStream = System.IO.File.OpenWrite(filePath + FBS)
        ' A StreamWriter over a plain stream writes UTF-8. The StreamReader used by import reads
        ' UTF-8 by default.
        Dim Sw2 As System.IO.StreamWriter = New System.IO.StreamWriter(Fs)
        Sw2.BaseStream.Seek(0, System.IO.SeekOrigin.End)
        ' WriteLine adds a line break after the closing "(*^_^*)39&" marker. Import reads only
        ' between markers, so the break is ignored.
        Sw2.WriteLine(ExportStr)
        'バッファをフラッシュ
        Sw2.Flush()
        Sw2.Close()
        ' The message also confirms the settings were applied, because SetAllConf and LoadSettings
        ' ran before saving.
        MessageBox.Show("現在の設定を適用し " + filePath & FBS + " に保存しました", "エクスポート完了")


    End Sub

    ''*****************************************************************
    '' 設定ファイルの記述を解析して条件を返す
    ''*****************************************************************
    Private Function ImportedField(ByVal Find As String) As String
        Dim pass As String = ""
        ' Each field sits between its own marker and the next one. With importedText
        ' "id(*^_^*)0&C:\t\a.txt(*^_^*)1&...", Find "0" returns "C:\t\a.txt". The trailing "&"
        ' keeps "(*^_^*)1&" from matching inside "(*^_^*)10&".
        Dim FAS As String = "(*^_^*)" & Find & "&"
        ' The closing marker is the next number: Find "38" gives "(*^_^*)39&". CByte limits Find
        ' to numeric text from 0 to 255, and "+" binds before "&", so the sum becomes text first.
        Dim TAS As String = "(*^_^*)" & CByte(Find) + 1 & "&"
        ' The start is the first character after the opening marker, and the length runs up to the
        ' closing marker. If either marker is missing, IndexOf gives -1 and Substring throws,
        ' which the Try blocks in the import handler turn into fallback values.
        pass = importedText.Substring(importedText.IndexOf(FAS) + FAS.Length, importedText.IndexOf(TAS) - importedText.IndexOf(FAS) - FAS.Length)
        Return pass
    End Function

    'インポートボタン
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Values that need a number or a Size are declared with that type, so parsing happens
        ' inside the Try blocks further down.
        Dim open As New OpenFileDialog
        Dim configStr As String
        Dim importedTemplatePath As String = ""
        Dim importedImageSize As String
        Dim importedCheck1 As String
        Dim importedCheck2 As String
        Dim importedCheck3 As String
        Dim importedAfterCopy As String
        Dim importedDropCheck As String
        Dim importedCopyDialogue As String
        Dim importedDisColor As String
        Dim importedDisS As String
        Dim importedDisFC As String
        Dim importedCreditBRCheck As String
        Dim importedNoImage As String
        Dim importedNoImage_URL As String
        Dim importedNoImage_width As String
        Dim importedNoImage_height As String
        Dim importedSearchPage As String
        Dim importedSizeForm5 As Size
        Dim importedSizeForm4 As Size
        Dim importedSearchBrowser As String
        Dim importedMiniCheck As String
        Dim importedURLType As Byte
        Dim importedAfterTag As String
        Dim importedLoadSize As Byte
        Dim importedSizeForm1 As Size
        Dim importedYenPercent As Byte
        Dim importedStock As Byte
        Dim importedSearchBrowserPath As String
        Dim importedBrowser As String
        Dim importedBrowserPath As String
        Dim importedFormat As Boolean
        Dim importedAlwaysDrop As Boolean
        Dim importedAwsAccesskey As String
        Dim importedAwsSecretkey As String
        Dim importedImageConfig As Boolean
        Dim importedImageEnd As String

        '指定先のオープンファイルダイアログ
        open.InitialDirectory = System.IO.Path.GetDirectoryName( _
  System.Reflection.Assembly.GetExecutingAssembly.Location)
        'フィルタ
        open.Filter = "アマザー設定ファイル (*.am)|*.am"
        open.Title = "インポートするファイルを選択してください"
        open.RestoreDirectory = True

        'オープンダイアログを表示する
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'ファイルの読み込み
            Dim sr As New System.IO.StreamReader(open.FileName)
            ' The whole file is kept in importedText because ImportedField searches it; it is
            ' cleared only after a successful import.
            importedText = sr.ReadToEnd()
            sr.Close()

            ' A file without the first marker is rejected before any setting changes. Nothing has
            ' been written to My.Settings or the controls at that point.
            If importedText.IndexOf("^_^*)0") < 1 Then
                MessageBox.Show("そのファイルからは設定情報が読み込めませんでした", "インポート失敗")
                Exit Sub
            End If

            '' アソシエイトID を入力
            configStr = importedText.Substring(0, importedText.IndexOf("(*^_^*)0"))
            My.Settings.amazonID = configStr
            TextBox1.Text = configStr
            MainForm.TextBox2.Text = configStr

            '' ファイルパスを入力
            importedTemplatePath = ImportedField("0")
            My.Settings.templatePath = importedTemplatePath
            MainForm._templatePath = importedTemplatePath
            ' Keeps the last backslash and what follows, e.g. "C:\t\a.txt" shows "...\a.txt". A
            ' path with no backslash is shown whole.
            MainForm.TextBox27.Text = "..." & importedTemplatePath.Remove(0, Math.Max(importedTemplatePath.LastIndexOf("\"), 0))

            'イメージの選択
            importedImageSize = ImportedField("1")
            ' The image size is parsed with CByte before the radio buttons change. "1" to "3" pick
            ' buttons 1 to 3, "0" picks button 4, and any other number stores the value without
            ' changing a button.
            My.Settings.imageSize = CByte(importedImageSize)

            Select Case importedImageSize
                Case "1"
                    MainForm.RadioButton1.Checked = True
                Case "2"
                    MainForm.RadioButton2.Checked = True
                Case "3"
                    MainForm.RadioButton3.Checked = True
                Case "0"
                    MainForm.RadioButton4.Checked = True
            End Select


            '' check1 を入力
            importedCheck1 = ImportedField("2")


            ' check1 becomes true only for "1" or "True". The boxes below become true unless the
            ' text is "0" or "False". For example, "yes" clears CheckBox1 but would tick
            ' CheckBox2.
            If importedCheck1 = "1" Or importedCheck1 = "True" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            My.Settings.check1 = CheckBox1.Checked

            '' check2 を入力
            importedCheck2 = ImportedField("3")

            If importedCheck2 = "0" Or importedCheck2 = "False" Then
                CheckBox2.Checked = False
            Else
                CheckBox2.Checked = True
            End If
            My.Settings.check2 = CheckBox2.Checked

            '' check3 を入力
            importedCheck3 = ImportedField("4")

            If importedCheck3 = "0" Or importedCheck3 = "False" Then
                CheckBox3.Checked = False
            Else
                CheckBox3.Checked = True
            End If
            My.Settings.check3 = CheckBox3.Checked

            '' afterCopy を入力
            importedAfterCopy = ImportedField("5")

            If importedAfterCopy = "0" Or importedAfterCopy = "False" Then
                CheckBox4.Checked = False
            Else
                CheckBox4.Checked = True
            End If
            My.Settings.afterCopy = CheckBox4.Checked

            '' DropCheck を入力
            importedDropCheck = ImportedField("6")
            Dim dc As Boolean

            ' Field 6 holds the main menu's drop check state, not a dialog control. It sets
            ' My.Settings.DropCheck and the menu item, then shows or closes DropForm to match.
            If importedDropCheck = "1" Or importedDropCheck = "True" Then
                dc = True
            Else
                dc = False
            End If
            My.Settings.DropCheck = dc
            MainForm.DropCheckToolStripMenuItem.Checked = dc
            If dc = True Then
                DropForm.Show()
            Else
                DropForm.Close()
            End If

            '' copyDialogue を入力
            importedCopyDialogue = ImportedField("7")
            If importedCopyDialogue = "0" Or importedCopyDialogue = "False" Then
                CheckBox5.Checked = False
            Else
                CheckBox5.Checked = True
            End If
            My.Settings.copyDialogue = CheckBox5.Checked

            '' disColor を入力
            importedDisColor = ImportedField("8")
            My.Settings.disColor = importedDisColor
            ' Only the text is set. Whether ComboBox1 is usable follows CheckBox7, which is set
            ' from field 10 below.
            ComboBox1.Text = importedDisColor

            '' disS を入力
            importedDisS = ImportedField("9")
            If importedDisS = "0" Or importedDisS = "False" Then
                CheckBox6.Checked = False
            Else
                CheckBox6.Checked = True
            End If
            My.Settings.disS = CheckBox6.Checked

            '' disFC を入力
            importedDisFC = ImportedField("10")
            If importedDisFC = "0" Or importedDisFC = "False" Then
                CheckBox7.Checked = False
            Else
                CheckBox7.Checked = True
            End If
            My.Settings.disFC = CheckBox7.Checked

            '' creditBRCheck を入力
            importedCreditBRCheck = ImportedField("11")
            If importedCreditBRCheck = "0" Or importedCreditBRCheck = "False" Then
                CheckBox8.Checked = False
            Else
                CheckBox8.Checked = True
            End If
            My.Settings.creditBRCheck = CheckBox8.Checked

            '' noImage を入力
            importedNoImage = ImportedField("12")
            If importedNoImage = "0" Or importedNoImage = "False" Then
                CheckBox9.Checked = False
            Else
                CheckBox9.Checked = True
            End If
            My.Settings.noImage = CheckBox9.Checked

            '' noImage_URL を入力
            importedNoImage_URL = ImportedField("13")
            My.Settings.noImage_URL = importedNoImage_URL
            ' Width and height are written after the image name, so the file's values replace any
            ' preset that ComboBox2's change handler may have put into the size boxes.
            ComboBox2.Text = importedNoImage_URL

            '' noImage_width を入力
            importedNoImage_width = ImportedField("14")
            TextBox18.Text = importedNoImage_width
            ' The size boxes get the raw text, while My.Settings gets the CShort value. No
            ' fallback applies here.
            My.Settings.noImage_width = CShort(importedNoImage_width)

            '' noImage_height を入力
            importedNoImage_height = ImportedField("15")
            TextBox19.Text = importedNoImage_height
            My.Settings.noImage_height = CShort(importedNoImage_height)

            '' SearchPage を入力
            importedSearchPage = ImportedField("16")
            My.Settings.SearchPage = importedSearchPage

            '' sizeForm5 を入力
            Try
                ' Both parts come from consecutive fields, 17 and 18. A missing marker or
                ' non-numeric text in either one falls back to 100 by 100 for the whole size.
                importedSizeForm5 = New Size(CInt(ImportedField("17")), CInt(ImportedField("18")))
            Catch ex As Exception
                importedSizeForm5 = New Size(100, 100)
            End Try
            My.Settings.sizeForm5 = importedSizeForm5

            '' sizeForm4 を入力
            Try
                ' sizeForm4 is read from fields 19 and 20, with 532 by 439 as the fallback.
                ' Neither sizeForm4 nor sizeForm5 has a control in this dialog.
                importedSizeForm4 = New Size(CInt(ImportedField("19")), CInt(ImportedField("20")))
            Catch ex As Exception
                importedSizeForm4 = New Size(532, 439)
            End Try
            My.Settings.sizeForm4 = importedSizeForm4

            '' SearchBrowser を入力
            importedSearchBrowser = ImportedField("21")
            My.Settings.SearchBrowser = importedSearchBrowser

            ' "am" and "user" map to their own entries; any other stored value shows the standard
            ' browser, while My.Settings keeps the file's value until OK saves what the combo shows.
            If importedSearchBrowser = "am" Then
                ComboBox4.Text = "アマザー用ブラウザ"
            ElseIf importedSearchBrowser = "user" Then
                ComboBox4.Text = "指定するブラウザ"
            Else
                ComboBox4.Text = "標準のブラウザ"
            End If

            '' miniCheck を入力
            importedMiniCheck = ImportedField("22")
            If importedMiniCheck = "0" Or importedMiniCheck = "False" Then
                CheckBox10.Checked = False
            Else
                CheckBox10.Checked = True
            End If
            My.Settings.miniCheck = CheckBox10.Checked

            '' URLType を入力
            Try
                ' A missing or non-numeric value falls back to 0, the simple URL. Numbers above
                ' 255 also fail CByte and fall back.
                importedURLType = CByte(ImportedField("23"))
            Catch ex As Exception
                importedURLType = 0
            End Try

            My.Settings.URLType = importedURLType
            ' Only 1 shows the Amazon-generated URL. For example, a stored 2 is written to
            ' My.Settings but shows the simple URL, and OK would then save 0.
            If importedURLType = 1 Then
                ComboBox5.Text = "Amazonが生成するURL"
            Else
                ComboBox5.Text = "シンプルなURL"
            End If

            '' afterTag を入力
            Try
                ' ImportedField throws when the file ends before marker 25. The catch then treats
                ' the option as off.
                importedAfterTag = ImportedField("24")

            Catch ex As Exception
                importedAfterTag = "False"
            End Try

            If importedAfterTag = "0" Or importedAfterTag = "False" Then
                CheckBox11.Checked = False
            Else
                CheckBox11.Checked = True
            End If
            My.Settings.afterTag = CheckBox11.Checked

            '' loadSize を入力
            Try
                ' Falls back to 0, shown as "指定しない", when the field is missing or not a byte.
                importedLoadSize = CByte(ImportedField("25"))
            Catch ex As Exception
                importedLoadSize = 0
            End Try

            My.Settings.loadSize = importedLoadSize

            If importedLoadSize = 1 Then
                ComboBox9.Text = "指定する"
            ElseIf importedLoadSize = 2 Then
                ComboBox9.Text = "最小化"
            Else
                ComboBox9.Text = "指定しない"
            End If

            '' sizeForm1 を入力
            Try
                ' Falls back to the same 585 by 555 pair that Button6 restores. Both boxes are
                ' filled even if loadSize leaves them disabled.
                importedSizeForm1 = New Size(CInt(ImportedField("26")), CInt(ImportedField("27")))
            Catch ex As Exception
                importedSizeForm1 = New Size(585, 555)
            End Try
            My.Settings.sizeForm1 = importedSizeForm1
            TextBox4.Text = importedSizeForm1.Width
            TextBox5.Text = importedSizeForm1.Height

            '' YenPercent を入力
            Try
                ' YenPercent falls back to 1, so units are shown, while stock below falls back to
                ' 0.
                importedYenPercent = CByte(ImportedField("28"))
            Catch ex As Exception
                importedYenPercent = 1
            End Try

            My.Settings.YenPercent = importedYenPercent
            If importedYenPercent = 1 Then
                ComboBox6.Text = "単位を付ける"
            Else
                ComboBox6.Text = "単位を付けない"
            End If


            '' stock を入力
            Try
                importedStock = CByte(ImportedField("29"))
            Catch ex As Exception
                importedStock = 0
            End Try

            My.Settings.stock = importedStock

            If importedStock = 1 Then
                ComboBox7.Text = "在庫状況"
            Else
                ComboBox7.Text = "発送可能時期（従来の表記）"
            End If

            '' SearchBrowserPath を入力
            Try
                ' A missing path field falls back to a fixed browser path. An empty field is kept
                ' as an empty path.
                importedSearchBrowserPath = ImportedField("30")
            Catch ex As Exception
                importedSearchBrowserPath = "C:\Program Files\Internet Explorer\IEXPLORE.EXE"
            End Try
            My.Settings.SearchBrowserPath = importedSearchBrowserPath
            TextBox2.Text = importedSearchBrowserPath

            '' Browser を入力
            Try
                importedBrowser = ImportedField("31")
            Catch ex As Exception
                importedBrowser = "default"
            End Try

            My.Settings.Browser = importedBrowser

            If importedBrowser = "user" Then
                ComboBox8.Text = "指定するブラウザ"
            Else
                ComboBox8.Text = "標準のブラウザ"
            End If

            '' BrowserPath を入力
            Try
                importedBrowserPath = ImportedField("32")
            Catch ex As Exception
                importedBrowserPath = "C:\Program Files\Internet Explorer\IEXPLORE.EXE"
            End Try
            My.Settings.BrowserPath = importedBrowserPath
            TextBox3.Text = importedBrowserPath

            'Format を入力
            Try
                ' CBool accepts "True" and "False" as written by export and also numeric text,
                ' where 0 means False. Other text throws and falls back to False.
                importedFormat = CBool(ImportedField("33"))
            Catch ex As Exception
                importedFormat = False
            End Try
            CheckBox12.Checked = importedFormat
            My.Settings.Format = importedFormat

            'alwaysDrop を入力
            Try
                ' This only sets the check box and the setting. Showing DropForm and locking the
                ' menu item happen in SetAllConf, on OK or export.
                importedAlwaysDrop = CBool(ImportedField("34"))
            Catch ex As Exception
                importedAlwaysDrop = False
            End Try
            CheckBox13.Checked = importedAlwaysDrop
            My.Settings.alwaysDrop = importedAlwaysDrop

            'awsAccesskey を入力
            Try
                ' Missing key fields fall back to the literal "[default]", and that text is also
                ' shown in the boxes.
                importedAwsAccesskey = ImportedField("35")
            Catch ex As Exception
                importedAwsAccesskey = "[default]"
            End Try
            My.Settings.awsAccesskey = importedAwsAccesskey
            TextBox6.Text = importedAwsAccesskey

            'awsSecretkey を入力
            Try
                importedAwsSecretkey = ImportedField("36")
            Catch ex As Exception
                importedAwsSecretkey = "[default]"
            End Try
            My.Settings.awsSecretkey = importedAwsSecretkey
            TextBox7.Text = importedAwsSecretkey

            'imageConfig を入力
            Try
                importedImageConfig = CBool(ImportedField("37"))
            Catch ex As Exception
                importedImageConfig = False
            End Try
            CheckBox14.Checked = importedImageConfig
            My.Settings.imageConfig = importedImageConfig

            'imageEnd を入力
            Try
                ' imageEnd is the last field, closed by marker 39. A file that ends before it
                ' falls back to "_SL200_.jpg".
                importedImageEnd = ImportedField("38")
            Catch ex As Exception
                importedImageEnd = "_SL200_.jpg"
            End Try
            My.Settings.imageEnd = importedImageEnd
            TextBox8.Text = importedImageEnd

            ' Runs only after every field has been written to My.Settings, so the main window sees
            ' the whole imported set at once.
            MainForm.LoadSettings()

            'テンポラリ初期化
            importedText = ""
            MessageBox.Show("設定を読み込んで適用しました", "インポート完了")

        End If

    End Sub

    ''*****************************************************************
    '' ブラウザ指定ボタン
    ''*****************************************************************

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        'オープンダイアログを作成
        Dim open As New OpenFileDialog

        '指定先のオープンファイルダイアログ
        open.InitialDirectory = System.IO.Path.GetDirectoryName( _
  System.Reflection.Assembly.GetExecutingAssembly.Location)
        'フィルタを設定する
        open.Filter = ".exeファイル (*.exe)|*.exe"
        open.Title = "ブラウザを指定してください"
        open.RestoreDirectory = True

        'オープンダイアログを表示する
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The chosen path only lands in the box. It reaches My.Settings.SearchBrowserPath when
            ' SetAllConf runs.
            TextBox2.Text = open.FileName

        End If

    End Sub


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        'オープンダイアログを作成
        Dim open As New OpenFileDialog

        '指定先のオープンファイルダイアログ
        open.InitialDirectory = System.IO.Path.GetDirectoryName( _
  System.Reflection.Assembly.GetExecutingAssembly.Location)

        'フィルタを設定する
        open.Filter = "ブラウザの実行ファイル (*.exe)|*.exe"
        open.Title = "ブラウザを指定してください"
        open.RestoreDirectory = True

        'オープンダイアログを表示する
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The preview browser path is likewise stored only by SetAllConf.
            TextBox3.Text = open.FileName

        End If


    End Sub

    ''*****************************************************************
    '' 設定OKボタン
    ''*****************************************************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'すべての設定を一括で行う処理
        SetAllConf()

        ' LoadSettings is called only after SetAllConf has stored every value.
        MainForm.LoadSettings()
        '設定画面を閉じる
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without SetAllConf, so dialog edits are dropped. Values an import has already
        ' written to My.Settings stay written.
        Me.Close()
    End Sub

    Private Sub SettingsForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs however the dialog closes, whether by OK, Button2 or the title bar. It undoes the
        ' TopMost change made in Load.
        DropForm.TopMost = True
    End Sub

End Class
