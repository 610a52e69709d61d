''' <summary>
''' Lets the user drag the window with the left button, drop a link or file onto it, or type a code
''' into TextBox1. Dropped text goes through MainForm.ExtractAsinFromUrl. Enter validates and
''' normalizes the code, copies it into MainForm.TextBox1 and may press MainForm's Button1. F5 and
''' any close leave the DropCheck setting and MainForm's menu item unchecked.
''' </summary>
Public Class DropForm
    ''' <summary>
    ''' Cursor position inside the form, in client coordinates, taken at mouse down as the drag
    ''' anchor.
    ''' </summary>
    Private dragStartX As Integer
    Private dragStartY As Integer

    Private Sub DropForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            ' e.X is relative to the form, so shifting Left by its distance from the anchor keeps
            ' the grabbed point under the cursor: pressed at X=30, a move to X=35 shifts the form
            ' 5 pixels right.
            Left += e.X - dragStartX
            Top += e.Y - dragStartY
        End If
    End Sub

    Private Sub DropForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        dragStartX = e.X
        dragStartY = e.Y
    End Sub

    Private Sub DropForm_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        ' Link and file drops both get Link; any other data gets None, so DragDrop is not raised
        ' for it.
        If (e.Data.GetDataPresent("UniformResourceLocator")) Then
            e.Effect = DragDropEffects.Link
        Else
            If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
                e.Effect = DragDropEffects.Link
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub DropForm_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        ' Only the Text format is read, whatever format was accepted. A drop carrying no text
        ' yields Nothing from GetData, which Convert.ToString turns into an empty string.
        TextBox1.Text = MainForm.ExtractAsinFromUrl(Convert.ToString(e.Data.GetData(DataFormats.Text)))
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' Enter: a URL is first passed through MainForm.ExtractAsinFromUrl, and a result that is not 10 or 13
        ' characters long returns without the warning below.
        If e.KeyValue = Keys.Enter Then '↵ Enterが押された時の処理
            e.Handled = True
            Dim fn As String = ""

            ' The length checks below run on this trimmed text before hyphens and full-width
            ' characters are normalized, so a 13-digit ISBN typed with four hyphens is 17
            ' characters and gets the warning.
            fn = Trim(TextBox1.Text)
            If fn.StartsWith("http") Then '入力された場所がURLの場合
                TextBox1.Text = MainForm.ExtractAsinFromUrl(fn)
                If TextBox1.Text.Length = 10 Or TextBox1.Text.Length = 13 Then '文字数が10 or 13桁なら何もしない
                Else
                    Return '文字数が10 or 13 以外の時は処理を抜ける
                End If
            End If
            '------------------------------------------------------------------------------

            If TextBox1.Text.Length = 10 Or TextBox1.Text.Length = 13 Then '文字数が10 or 13 なら何もしない
            Else
                Dim d As DialogResult = MessageBox.Show("ISBN/ASINコードは10桁か13桁の英数字です" & vbCr & "正確に入力してください", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If d = System.Windows.Forms.DialogResult.OK Then 'ダイアログボックスにてOkが選択された時の処理
                    TextBox1.Focus()
                    Return
                Else
                End If
            End If

            ' Full-width characters become half-width, hyphens are removed and letters are
            ' upper-cased, so a full-width "４x" becomes "4X".
            TextBox1.Text = StrConv(Trim(TextBox1.Text), VbStrConv.Narrow).Replace("-", "").ToUpper()
            MainForm.TextBox1.Text = TextBox1.Text

            If MainForm.WindowState = FormWindowState.Minimized Then
                MainForm.WindowState = FormWindowState.Normal '最小化されていたら通常サイズに戻す
            End If
            ' With check1 on, the search runs only when the code differs from MainForm._asinCode.
            ' Otherwise the main window is just brought forward.
            If My.Settings.check1 = True Then '連続検索する設定だったら、入力されたISBN/ASINが前回の物と違った時に検索かける
                If TextBox1.Text = MainForm._asinCode Then
                Else
                    e.Handled = True
                    MainForm.Button1.PerformClick()
                End If
            End If
            MainForm.Activate()
        End If

        If e.KeyValue = Keys.F5 Then   ' F5が押された時
            MainForm.DropCheckToolStripMenuItem.Checked = False  'ドロップチェック機能を無効にする
            My.Settings.DropCheck = False
            Me.Close()
        End If

    End Sub

    Private Sub DropForm_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick
        ' Passing True keeps the text on the clipboard after the application exits;
        ' double-clicking the text box does the same.
        Clipboard.SetDataObject(TextBox1.Text, True)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With alwaysDrop on, the button closes MainForm instead of only this window.
        If My.Settings.alwaysDrop = True Then
            MainForm.Close()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub DropForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clearing here covers every way the window closes, not just F5.
        MainForm.DropCheckToolStripMenuItem.Checked = False
        My.Settings.DropCheck = False
    End Sub

    Private Sub TextBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDoubleClick
        Clipboard.SetDataObject(TextBox1.Text, True)
    End Sub
End Class
