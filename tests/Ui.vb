Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows Form1 as the program does, on an STA thread of its own, and answers the modal boxes it
''' opens from Application.Idle: a MsgBox is read and answered Yes, any other box (Dialog1-3, the
''' file dialogs) gets the next queued answer.
''' </summary>
Friend Module Ui
    Public Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private ReadOnly waiting As New HashSet(Of Form)

    ''' <summary>Queues the answer to the next dialog: fills its fields and sets its DialogResult.</summary>
    Sub Answer(Of T As Form)(fill As Action(Of T), Optional result As DialogResult = DialogResult.OK)
        answers.Enqueue(Sub(f)
                            fill(DirectCast(f, T))
                            If result <> DialogResult.None Then f.DialogResult = result
                        End Sub)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog as a person does: types the path into its file name box and
    ''' presses its Open or Save button.
    ''' </summary>
    Sub AnswerFile(dialog As FileDialog, path As String)
        dialog.InitialDirectory = IO.Path.GetDirectoryName(path)
        Answer(Of Form)(Sub(f)
                            Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                            DirectCast(field("fileNameComboBox"), ComboBox).Text = path
                            DirectCast(field("openSaveButton"), Button).PerformClick()
                        End Sub, DialogResult.None)
    End Sub

    ''' <summary>Runs the steps against a shown Form1; fails on an unexpected error message.</summary>
    Sub Run(steps As Action(Of XMLforOMS.Form1))
        Dim failure As Exception = Nothing
        Dim thread As New Thread(
            Sub()
                Messages.Clear()
                answers.Clear()
                seen.Clear()
                waiting.Clear()
                AddHandler Application.Idle, AddressOf OnIdle
                Try
                    Using form As New XMLforOMS.Form1
                        form.Show()
                        Application.DoEvents()
                        steps(form)
                    End Using
                Catch ex As Exception
                    failure = ex
                Finally
                    RemoveHandler Application.Idle, AddressOf OnIdle
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("Ошибка. "))
    End Sub

    ''' <summary>
    ''' Mono keeps a dialog's DialogResult from its last showing, so a showing is told by the form
    ''' becoming visible, and each showing is answered once.
    ''' </summary>
    Private Sub OnIdle(sender As Object, e As EventArgs)
        Dim modal = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If modal Is Nothing Then Return
        If seen.Add(modal) Then
            waiting.Add(modal)
            AddHandler modal.VisibleChanged, Sub(f, a) If DirectCast(f, Form).Visible Then waiting.Add(DirectCast(f, Form))
        End If
        If Not waiting.Remove(modal) Then Return
        modal.DialogResult = DialogResult.None
        If modal.GetType().Name = "MessageBoxForm" Then
            Dim text = modal.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Messages.Add(CStr(text.GetValue(modal)))
            modal.DialogResult = DialogResult.Yes
        ElseIf answers.Count > 0 Then
            answers.Dequeue()(modal)
        Else
            Messages.Add("Ошибка. Нет ответа для " & modal.Text)
            modal.DialogResult = DialogResult.Cancel
        End If
    End Sub
End Module
