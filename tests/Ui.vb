''' <summary>
''' Answers the modal dialogs that a test's call opens, in the order given, as a user would: each
''' answer runs once, on the first shown form of its type (or type name, for the framework's
''' message box).
''' </summary>
Friend Class Ui
    Implements IDisposable
    Private WithEvents _Timer As New Timer With {.Interval = 50}
    Private _Answers As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Public Answered As New List(Of Form)

    Public Sub Answer(Of T As Form)(ByVal Action As Action(Of T))
        Answer(GetType(T).Name, Sub(f) Action(CType(f, T)))
    End Sub

    ''' <summary>A message box (MsgBox) closed with the given answer.</summary>
    Public Sub AnswerMessage(ByVal Result As DialogResult)
        Answer("MessageBoxForm", Sub(f) f.DialogResult = Result)
    End Sub

    Public Sub Answer(ByVal TypeName As String, ByVal Action As Action(Of Form))
        _Answers.Enqueue(New KeyValuePair(Of String, Action(Of Form))(TypeName, Action))
        _Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        If _Answers.Count = 0 Then Return
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.GetType().Name = _Answers.Peek().Key AndAlso Not Answered.Contains(f) Then
                Answered.Add(f)
                _Answers.Dequeue().Value(f)
                Return
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
        Assert.Empty(_Answers)
    End Sub
End Class
