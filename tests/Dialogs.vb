''' <summary>
''' Answers, in the order given, the modal dialogs that a job opens: the program's own forms and
''' Mono's file, print and message boxes. A timer on the test's thread finds the topmost modal
''' form and, once it is of the kind the next answer expects, posts that answer to it.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private ReadOnly Pending As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Private Answered As Form
    Private Waiting As Date = Date.Now

    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub New()
        Ticker.Start()
    End Sub

    Private Function Add(ByVal Matches As Func(Of Form, Boolean), ByVal Act As Action(Of Form)) As Dialogs
        Pending.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Matches, Act))
        Return Me
    End Function

    Public Function Form(Of T As Form)(ByVal Act As Action(Of T)) As Dialogs
        Return Add(Function(f) TypeOf f Is T, Sub(f) Act(DirectCast(f, T)))
    End Function

    ''' <summary>Types the path into the next file dialog and presses Save or Open; Nothing presses Cancel.</summary>
    Public Function FileName(ByVal Name As String) As Dialogs
        Return Add(Function(f) TypeOf Owner(f) Is FileDialog,
                   Sub(f)
                       If Name Is Nothing Then Field(Owner(f), "cancelButton").PerformClick() : Return
                       Field(Owner(f), "fileNameComboBox").Text = Name
                       Field(Owner(f), "openSaveButton").PerformClick()
                   End Sub)
    End Function

    ''' <summary>Presses OK, or Cancel, in the next print dialog.</summary>
    Public Function Print(ByVal Accept As Boolean) As Dialogs
        Return Add(Function(f) TypeOf Owner(f) Is PrintDialog,
                   Sub(f) Field(Owner(f), If(Accept, "accept_button", "cancel_button")).PerformClick())
    End Function

    ''' <summary>Keeps the next message box's text and closes it.</summary>
    Public Function Message() As Dialogs
        Return Add(Function(f) f.GetType().Name = "MessageBoxForm",
                   Sub(f)
                       Messages.Add(Field(f, "msgbox_text"))
                       f.Close()
                   End Sub)
    End Function

    ' Mono's dialogs keep their parts in private fields, declared on the base classes.
    Private Shared Function Field(ByVal Holder As Object, ByVal Name As String) As Object
        Dim Type As Type = Holder.GetType()
        While Type.GetField(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) Is Nothing
            Type = Type.BaseType
        End While
        Return Type.GetField(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Holder)
    End Function

    Private Shared Function Owner(ByVal f As Form) As Object
        If f.GetType().Name <> "DialogForm" Then Return Nothing
        Return Field(f, "owner")
    End Function

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim Top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If Top Is Nothing OrElse Top Is Answered Then Return
        If Pending.Count > 0 AndAlso Pending.Peek().Key(Top) Then
            Dim Answer = Pending.Dequeue()
            Answered = Top
            Waiting = Date.Now
            Top.BeginInvoke(Sub() Answer.Value.Invoke(Top))
        ElseIf (Date.Now - Waiting).TotalSeconds > 20 Then
            ' A dialog nobody expected: close it, so the test fails instead of hanging.
            Messages.Add("Unanswered " & Top.GetType().Name)
            Waiting = Date.Now
            Top.Close()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
