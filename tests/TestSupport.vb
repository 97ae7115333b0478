Imports System.Reflection

' The windows share the module state (Common.Server, DbMode, the settings), so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins the program's parts as its start does, on a new database file for each test, and answers
''' every message box that a window opens, so that no test waits on one.
''' </summary>
Friend Module TestSupport

    ''' <summary>
    ''' The button that answers message boxes; a box without it is answered with its last button.
    ''' </summary>
    Friend MessageBoxAnswer As String
    ''' <summary>
    ''' What each answered message box said.
    ''' </summary>
    Friend ReadOnly MessageBoxTexts As New List(Of String)

    Friend Function NewDatabasePath() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
    End Function

    ''' <summary>
    ''' Points Common.Server at a new database file, as the start does, and returns its path.
    ''' </summary>
    Friend Function UseNewDatabase() As String
        Dim DatabasePath As String = NewDatabasePath()
        Common.Server = New Server(DatabasePath)
        Common.DbMode = "View"
        MessageBoxAnswer = "OK"
        MessageBoxTexts.Clear()
        Return DatabasePath
    End Function

    ''' <summary>
    ''' Shows a new window and, while it lives, answers the message boxes it opens.
    ''' </summary>
    Friend Function Show(Of T As {Form, New})() As T
        Dim Window As New T
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, AddressOf AnswerMessageBoxes
        AddHandler Window.Disposed, Sub() Poll.Dispose()
        Poll.Start()
        Window.Show()
        Application.DoEvents()
        Return Window
    End Function

    ''' <summary>
    ''' Reads Mono's message box form: its text field and its buttons.
    ''' </summary>
    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Box.GetType().Name = "MessageBoxForm" AndAlso Box.DialogResult = DialogResult.None Then
                MessageBoxTexts.Add(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                Dim Buttons = Box.Controls.OfType(Of Button)
                Dim Choice As Button = If(Buttons.FirstOrDefault(Function(b) b.Text = MessageBoxAnswer), Buttons.Last())
                Choice.PerformClick()
            End If
        Next
    End Sub

    Friend Sub AddNote(Subject As String, Details As String, NoteDate As String)
        Common.Server.UpdateGeneralNotes(New NoteFields With {.Subject = Subject, .Details = Details, .NoteDate = NoteDate, .NoteTime = "10:00"})
    End Sub

    ''' <summary>
    ''' Raises Click on a control that has no PerformClick, such as a label.
    ''' </summary>
    Friend Sub ClickOn(Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

End Module
