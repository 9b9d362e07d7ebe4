' Runs a piece of a program's user interface on a thread of its own, as its user would meet it, and
' answers the message boxes and dialogs that come up with the given answers, in order.
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Ui
    ''' <summary>The message boxes answered during the last Run, as "caption: text".</summary>
    Public Shared ReadOnly Messages As New List(Of String)
    ''' <summary>Looks at each dialog before it is answered, during the next Run.</summary>
    Public Shared Inspect As Action(Of Form)

    Public Shared Sub Run(ByVal action As Action, ByVal ParamArray answers() As DialogResult)
        Messages.Clear()
        Dim pending As New Queue(Of DialogResult)(answers)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                ' Mono's WindowsFormsSynchronizationContext posts to one static control, made on the first UI
                ' thread; pointed at a control of this thread, BackgroundWorker's events reach this run.
                Dim invoker As New Control
                invoker.CreateControl()
                GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.SetValue(Nothing, invoker)
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler timer.Tick, Sub() Answer(pending)
                timer.Start()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
                timer.Stop()
                For Each f In Application.OpenForms.Cast(Of Form).OrderBy(Function(x) x.IsMdiContainer).ToList()
                    f.Dispose()
                Next
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        Dim finished = worker.Join(60000)
        Inspect = Nothing
        If Not finished Then Throw New TimeoutException(String.Join(vbLf, Messages))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Lets the shown forms handle what is waiting for them (Load, Activated, ...).</summary>
    Public Shared Sub Pump()
        For i = 1 To 10
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>What a window manager does when the user focuses the window (Xvfb has none).</summary>
    Public Shared Sub Activate(ByVal form As Form)
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {EventArgs.Empty})
        Pump()
    End Sub

    Private Shared Sub Answer(ByVal pending As Queue(Of DialogResult))
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f))))
            If Inspect IsNot Nothing Then Inspect(f)
            f.DialogResult = If(pending.Count > 0, pending.Dequeue(), DialogResult.Cancel)
        Next
    End Sub

    ''' <summary>The paths the user picks in the next file or folder dialogs, in order.</summary>
    Public Shared Sub Choose(ByVal ParamArray paths() As String)
        Dim pending As New Queue(Of String)(paths)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Inspect = Sub(f)
                      Dim dialog = f.GetType().GetField("owner", flags)?.GetValue(f)
                      If TypeOf dialog Is FolderBrowserDialog Then DirectCast(dialog, FolderBrowserDialog).SelectedPath = pending.Dequeue()
                      If TypeOf dialog Is FileDialog Then
                          ' Types the file name into the dialog and presses its Open button.
                          DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), Control).Text = pending.Dequeue()
                          DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                      End If
                  End Sub
    End Sub

    ''' <summary>A fresh folder for one test.</summary>
    Public Shared Function TempFolder() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "oitest-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(path)
        Return path
    End Function
End Class
