Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one thread with its own message loop, as the program does, and
''' answers the modal boxes they open so that no test waits on one.
''' </summary>
Friend NotInheritable Class Ui
    Private Shared host As Control
    Private Shared ReadOnly startLock As New Object
    Private Shared ReadOnly handled As New HashSet(Of Form)
    Private Shared api As ApiStub.ApiServer
    Private Shared failure As Exception

    ''' <summary>Text typed into the next InputBoxes, in order; with none queued, OK takes the default.</summary>
    Friend Shared ReadOnly Answers As New Queue(Of String)
    ''' <summary>The button pressed on a message box.</summary>
    Friend Shared Reply As DialogResult = DialogResult.OK
    ''' <summary>"caption|text" of each box answered.</summary>
    Friend Shared ReadOnly Shown As New List(Of String)
    ''' <summary>What is done with the program's next modal window; without it, the window is closed.</summary>
    Friend Shared OnDialog As Action(Of Form)

    Friend Shared Sub Run(ByVal action As Action)
        SyncLock startLock
            If host Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(
                    Sub()
                        host = New Control()
                        host.CreateControl()
                        Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
                        AddHandler watcher.Tick, AddressOf AnswerBoxes
                        watcher.Start()
                        ready.Set()
                        Application.Run()
                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
        End SyncLock
        host.Invoke(action)
        If failure IsNot Nothing Then
            Dim ex As Exception = failure
            failure = Nothing
            Throw New Exception("In a dialog of the program: " & ex.Message, ex)
        End If
    End Sub

    ''' <summary>
    ''' Clears what earlier tests left, and makes the API stand-in, which takes the key pair
    ''' AKIDTEST and SECRETTEST, the proxy of the program's requests.
    ''' </summary>
    Friend Shared Sub Reset()
        Answers.Clear()
        Shown.Clear()
        Reply = DialogResult.OK
        OnDialog = Nothing
        If api Is Nothing Then
            api = New ApiStub.ApiServer(0, "AKIDTEST", "SECRETTEST")
            api.Start()
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & api.Port)
        End If
    End Sub

    Private Shared Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not f.Modal Then Continue For
            If f.GetType().Assembly Is GetType(Amazer.MainForm).Assembly Then
                If handled.Add(f) Then
                    ' A dialog closed with Close is only hidden, and its next ShowDialog is a new one.
                    RemoveHandler f.FormClosed, AddressOf Forget
                    AddHandler f.FormClosed, AddressOf Forget
                    Dim action As Action(Of Form) = If(OnDialog, Sub(d) d.Close())
                    OnDialog = Nothing
                    f.BeginInvoke(New Action(
                        Sub()
                            Try
                                action(f)
                            Catch ex As Exception
                                failure = ex
                                f.Close()
                            End Try
                        End Sub))
                End If
                Continue For
            End If
            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim text As String = If(field Is Nothing, "", CStr(field.GetValue(f)))
            Dim input As Control = FindInput(f)
            If input Is Nothing Then
                Shown.Add(f.Text & "|" & text)
                f.DialogResult = Reply
            Else
                Shown.Add(f.Text & "|" & String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                If Answers.Count > 0 Then input.Text = Answers.Dequeue()
                If f.AcceptButton Is Nothing Then f.DialogResult = DialogResult.OK Else f.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    Private Shared Sub Forget(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        handled.Remove(DirectCast(sender, Form))
    End Sub

    ' The box typed into: an InputBox's text box, or a file dialog's file name.
    Private Shared Function FindInput(ByVal parent As Control) As Control
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then Return c
            Dim inner As Control = FindInput(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Raises an event of a control through its On... method, as Windows Forms does.</summary>
    Friend Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>Raises KeyPress on a control, as typing the key does.</summary>
    Friend Shared Sub Press(ByVal c As Control, ByVal key As Char)
        Raise(c, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub
End Class

''' <summary>
''' Base of the tests that start the program: default settings with the associate ID and key pair
''' already given, so that no first-run prompt shows; every form is closed afterwards.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Sub New()
        Ui.Reset()
        Global.Amazer.My.Settings.Reset()
        Global.Amazer.My.Settings.amazonID = "tester-22"
        Global.Amazer.My.Settings.awsAccesskey = "AKIDTEST"
        Global.Amazer.My.Settings.awsSecretkey = "SECRETTEST"
    End Sub

    ''' <summary>Shows the main window as My.Application does and returns it.</summary>
    Protected Shared Function Start() As Amazer.MainForm
        Dim main As Amazer.MainForm = Global.Amazer.My.MyProject.Forms.MainForm
        main.Show()
        Return main
    End Function

    ''' <summary>Starts the program and fetches a code with the データ取得 button.</summary>
    Protected Shared Function Fetch(ByVal code As String) As Amazer.MainForm
        Dim main As Amazer.MainForm = Start()
        main.TextBox1.Text = code
        main.Button1.PerformClick()
        Return main
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                       f.Close()
                   Next
               End Sub)
    End Sub
End Class
