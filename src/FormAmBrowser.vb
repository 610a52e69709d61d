''' <summary>
''' The program's own browser window for keyword searches. Its position is bound to the
''' Form5Location setting and its size is kept in sizeForm5.
''' </summary>
Public Class FormAmBrowser

    Private Sub FormAmBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = My.Settings.sizeForm5
    End Sub

    Private Sub FormAmBrowser_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        My.Settings.sizeForm5 = Me.Size
    End Sub
End Class
