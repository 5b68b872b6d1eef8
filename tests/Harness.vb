Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The test harness: a fresh database beside moneyControl.exe, Form1 created
''' and shown as the program does, message boxes answered and recorded, private members reached
''' by name.
''' </summary>
Public Class Harness

    Public Shared ReadOnly Property DbPath As String
        Get
            Return Path.Combine(Path.GetDirectoryName(GetType(moneyControl.Form1).Assembly.Location), "moneyControl.sdf")
        End Get
    End Property

    Public Shared Sub FreshDatabase()
        For Each suffix As String In {"", "-wal", "-shm"}
            File.Delete(DbPath & suffix)
        Next
        Sql(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(Harness).Assembly.Location), "moneyControl.sql")))
    End Sub

    ''' <summary>Runs SQL on the database and returns the first column of the first row.</summary>
    Public Shared Function Sql(ByVal text As String, ParamArray values() As Object) As Object
        Using cn As New SqliteConnection("Data Source=" & DbPath & ";Journal Mode=Wal")
            cn.Open()
            Using cmd As New SqliteCommand(text, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.Add(New SqliteParameter("@p" & i, values(i)))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>A fresh database, then Form1 as the program starts it.</summary>
    Public Shared Function NewForm(Optional ByVal fresh As Boolean = True) As moneyControl.Form1
        If fresh Then FreshDatabase()
        Dim f As New moneyControl.Form1()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>File names that the next file dialogs take, in order; a dialog with none left is cancelled.</summary>
    Public Shared ReadOnly FileNames As New Queue(Of String)

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>
    ''' Runs the action; every MessageBox it shows is recorded as {caption, message} and closed with
    ''' the next of the answers (OK once they run out). A Save or Open file dialog takes the next of FileNames and
    ''' is recorded as {title, file name}.
    ''' </summary>
    Public Shared Function Boxes(ByVal action As Action, ParamArray answers() As DialogResult) As List(Of String())
        Dim seen As New List(Of String())
        Dim closed As New HashSet(Of Form)
        Dim queue As New Queue(Of DialogResult)(answers)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                    Dim textField As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If box.GetType().Name = "DialogForm" AndAlso box.Visible AndAlso closed.Add(box) Then
                        Dim buttons = AllControls(box).OfType(Of Button)()
                        If FileNames.Count = 0 Then
                            seen.Add({box.Text, ""})
                            buttons.First(Function(b) b.Text = "Cancel").PerformClick()
                        Else
                            seen.Add({box.Text, FileNames.Peek()})
                            AllControls(box).OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).ElementAt(1).Text = FileNames.Dequeue()
                            buttons.First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                        End If
                    ElseIf textField IsNot Nothing AndAlso box.Visible AndAlso closed.Add(box) Then
                        seen.Add({box.Text, CStr(textField.GetValue(box))})
                        box.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.OK)
                        box.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Calls a private method of the form, a handler with (Nothing, EventArgs.Empty) when no arguments are given.</summary>
    Public Shared Function Invoke(ByVal f As moneyControl.Form1, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = GetType(moneyControl.Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If args.Length = 0 AndAlso m.GetParameters().Length = 2 Then args = {Nothing, EventArgs.Empty}
        Try
            Return m.Invoke(f, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Taps a control as a user does, through its Click handlers (a PictureBox has no PerformClick).</summary>
    Public Shared Sub Tap(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Shared Function Field(ByVal f As moneyControl.Form1, ByVal name As String) As Object
        Return GetType(moneyControl.Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

End Class
