' Hands a second launch's first command-line argument to the already running main form, then
' brings that form to the front. A 10- or 13-character /asin= code fills TextBox1 and, when
' Settings.check1 is on and the code differs from _asinCode, clicks Button1.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            Dim arg As String
            If e.CommandLine.Count > 0 AndAlso e.CommandLine(0) <> "" Then
                arg = Trim(e.CommandLine(0))
                Dim asin As String = ""
                If arg.StartsWith("/asin=") Then
                    ' Drops the six-character prefix and all hyphens, so "/asin=4-12-345678-9"
                    ' becomes "4123456789", which is 10 characters.
                    asin = arg.Remove(0, 6).Replace("-", "")
                    If asin.Length = 10 Or asin.Length = 13 Then
                        Global.Amazer.MainForm.TextBox1.Text = asin
                        If Settings.check1 Then
                            If asin <> Global.Amazer.MainForm._asinCode Then Global.Amazer.MainForm.Button1.PerformClick()
                        End If
                    End If
                ElseIf arg.StartsWith("/url=") Then
                    asin = Global.Amazer.MainForm.ExtractAsinFromUrl(arg.Remove(0, 5))
                End If
            Else
                MessageBox.Show("すでに起動しています", "アマザー")
            End If
            ' Restores a minimized window before Activate, which alone would leave it minimized.
            If Global.Amazer.MainForm.WindowState = FormWindowState.Minimized Then Global.Amazer.MainForm.WindowState = FormWindowState.Normal
            Global.Amazer.MainForm.Activate()
        End Sub
    End Class
End Namespace
