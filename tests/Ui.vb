''' <summary>
''' Answers the modal dialogs that a test's call opens, in the order given, as a user would: each
''' answer runs once, on the first shown form of its type name, and closes it.
''' </summary>
Friend Class Ui
    Implements IDisposable
    Private WithEvents _Timer As New Timer With {.Interval = 50}
    Private _Answers As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private _Pending As Boolean

    Public Sub Answer(Of T As Form)(ByVal Action As Action(Of T))
        Answer(GetType(T).Name, Sub(f) Action(CType(f, T)))
    End Sub

    ''' <summary>A message box closed with the given button.</summary>
    Public Sub AnswerMessage(ByVal Result As DialogResult)
        Answer("MessageBoxForm", Sub(f) f.DialogResult = Result)
    End Sub

    ''' <summary>An InputBox given Text and OK.</summary>
    Public Sub AnswerInput(ByVal Text As String)
        Answer("Form", Sub(f)
                           Controls(f).OfType(Of TextBox).First().Text = Text
                           f.AcceptButton.PerformClick()
                       End Sub)
    End Sub

    ''' <summary>An open or save file dialog given a full path and its Open or Save button.</summary>
    Public Sub AnswerFile(ByVal Path As String)
        Answer("DialogForm", Sub(f)
                                 Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                                 f.AcceptButton.PerformClick()
                             End Sub)
    End Sub

    Public Sub Answer(ByVal TypeName As String, ByVal Action As Action(Of Form))
        _Answers.Enqueue(New KeyValuePair(Of String, Action(Of Form))(TypeName, Action))
        _Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        If _Answers.Count = 0 OrElse _Pending Then Return
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.GetType().Name = _Answers.Peek().Key Then
                ' Run from the form's message loop, not inside this tick, so that a dialog the
                ' answer opens gets its own answer.
                Dim Action As Action(Of Form) = _Answers.Dequeue().Value
                _Pending = True
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    _Pending = False
                                                    Action(f)
                                                End Sub))
                Return
            End If
        Next
    End Sub

    ''' <summary>Every answer was given.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
        Assert.Empty(_Answers)
    End Sub

    Public Shared Function Controls(ByVal Parent As Control) As IEnumerable(Of Control)
        Dim All As New List(Of Control)
        For Each c As Control In Parent.Controls
            All.Add(c)
            All.AddRange(Controls(c))
        Next
        Return All
    End Function

    ''' <summary>Raises a control's event as the user's mouse or keyboard does, e.g. "OnDoubleClick".</summary>
    Public Shared Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal e As EventArgs)
        Dim m = Target.GetType().GetMethod(Method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing)
        m.Invoke(Target, New Object() {e})
    End Sub

    ''' <summary>A left click on a tree node.</summary>
    Public Shared Sub ClickNode(ByVal Tree As TreeView, ByVal Node As TreeNode)
        Tree.SelectedNode = Node
        Raise(Tree, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(Node, MouseButtons.Left, 1, 0, 0))
    End Sub

    Public Shared Function TempFile(ByVal Name As String) As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Return IO.Path.Combine(Folder, Name)
    End Function
End Class
