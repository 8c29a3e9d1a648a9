Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program does, and answers
''' its dialogs the way the test asked for.
''' </summary>
Public NotInheritable Class Ui
    Private Shared Host As Control
    Private Shared ReadOnly Answers As New Queue(Of Object)
    Private Shared ReadOnly Busy As New HashSet(Of Form)
    ''' <summary>
    ''' The texts of the message boxes answered, oldest first.
    ''' </summary>
    Public Shared ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' What the print previews showed: the preview's page count for each.
    ''' </summary>
    Public Shared ReadOnly Previews As New List(Of Integer)

    Private Shared Sub Start()
        Dim started As New ManualResetEventSlim()
        Dim loopThread As New Thread(
            Sub()
                Host = New Control()
                Host.CreateControl()
                Dim poll As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler poll.Tick, AddressOf AnswerDialogs
                poll.Start()
                started.Set()
                Application.Run()
            End Sub)
        loopThread.SetApartmentState(ApartmentState.STA)
        loopThread.IsBackground = True
        loopThread.Start()
        started.Wait()
    End Sub

    ''' <summary>
    ''' Runs the action on the forms' thread; the answers given are used in order, for message
    ''' boxes a DialogResult, for a file dialog the path to choose, for the program's own dialogs
    ''' an Action(Of Form) that fills and closes them.
    ''' </summary>
    Public Shared Sub Run(action As Action, ParamArray answersInOrder As Object())
        Dim failure As Exception = Nothing
        If Host Is Nothing Then Start()
        Host.Invoke(Sub()
                        Messages.Clear()
                        Previews.Clear()
                        Answers.Clear()
                        For Each answer In answersInOrder
                            Answers.Enqueue(answer)
                        Next
                        Try
                            action()
                            Application.DoEvents()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Raises Activated as a window manager does when the user brings the form forward; the
    ''' tests' display has no window manager.
    ''' </summary>
    Public Shared Sub Activate(form As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {EventArgs.Empty})
    End Sub

    Friend Shared Function Field(owner As Object, name As String) As Object
        Dim t = owner.GetType()
        Do Until t Is Nothing
            Dim f = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If f IsNot Nothing Then Return f.GetValue(owner)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    ''' <summary>
    ''' Answers each open dialog with the next answer. The answer runs after this tick, so that a
    ''' dialog it opens in turn is answered too.
    ''' </summary>
    Private Shared Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not dialog.Modal OrElse Not dialog.Visible OrElse Busy.Contains(dialog) Then Continue For
            Dim preview = TryCast(dialog, PrintPreviewDialog)?.PrintPreviewControl
            If preview IsNot Nothing Then
                Dim pages = CType(Field(preview, "page_infos"), Array)
                If pages Is Nothing Then Continue For
                Previews.Add(pages.Length)
            End If
            Dim answer = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            Busy.Add(dialog)
            Host.BeginInvoke(Sub()
                                 Try
                                     Reply(dialog, answer)
                                 Finally
                                     Busy.Remove(dialog)
                                 End Try
                             End Sub)
        Next
    End Sub

    Private Shared Sub Reply(dialog As Form, answer As Object)
        If TypeOf answer Is Action(Of Form) Then
            CType(answer, Action(Of Form))(dialog)
        ElseIf dialog.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(Field(dialog, "msgbox_text")))
            dialog.DialogResult = CType(answer, DialogResult)
        ElseIf TypeOf answer Is String Then
            Dim fileDialog = Field(dialog, "owner")
            CType(Field(fileDialog, "fileNameComboBox"), ComboBox).Text = CStr(answer)
            CType(Field(fileDialog, "openSaveButton"), Button).PerformClick()
        Else
            dialog.DialogResult = CType(answer, DialogResult)
        End If
    End Sub
End Class
