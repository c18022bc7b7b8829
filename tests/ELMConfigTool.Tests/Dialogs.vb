''' <summary>
''' Answers the modal windows that the program opens while a test runs, the newest first. Each
''' window's text (a message box's message, else its title) is kept, and the next answer closes
''' it: a DialogResult, or an Action(Of Form) that works the window itself (run after this tick, so
''' that windows it opens are answered too). With no answer left, OK.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answers As New Queue(Of Object)
    Private WithEvents ticker As New Timer With {.Interval = 20}

    Public Sub New()
        ticker.Start()
    End Sub

    Public Sub Answer(ParamArray answers() As Object)
        For Each a In answers
            Me.answers.Enqueue(a)
        Next
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            If f.Modal AndAlso f.Visible AndAlso f IsNot working Then
                Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(If(message Is Nothing, f.Text, CStr(message.GetValue(f))))
                Dim answer As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
                If TypeOf answer Is DialogResult Then
                    f.DialogResult = answer
                Else
                    f.BeginInvoke(New MethodInvoker(Sub() Work(f, CType(answer, Action(Of Form)))))
                End If
                Return
            End If
        Next
    End Sub

    ''' <summary>A failure inside a window's work closes that window and is kept here.</summary>
    Public Failure As Exception

    ''' <summary>The window whose work is running, which no tick answers meanwhile.</summary>
    Private working As Form

    Private Sub Work(window As Form, answer As Action(Of Form))
        working = window
        Try
            answer(window)
        Catch ex As Exception
            Failure = ex
            window.Close()
        End Try
        working = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
