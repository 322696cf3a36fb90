Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers that drive the forms as a user would: a control's event handler run by name, and
''' message boxes answered while they are open.
''' </summary>
Friend Module FormTest

    ''' <summary>
    ''' Runs the form's handler of a control's event with the event's arguments.
    ''' </summary>
    Sub Raise(ByVal form As Object, ByVal handler As String, Optional ByVal e As Object = Nothing)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs action, answering each message box that it opens with answer; returns their captions.
    ''' </summary>
    Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If box.GetType().Name = "MessageBoxForm" And box.DialogResult = DialogResult.None Then
                                           captions.Add(box.Text)
                                           box.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return captions
    End Function

    ''' <summary>
    ''' Runs action, which opens a form of type T modally; handle gets that form once it shows,
    ''' and closes it.
    ''' </summary>
    Sub WhenShown(Of T As Form)(ByVal handle As Action(Of T), ByVal action As Action)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                   If shown IsNot Nothing Then
                                       timer.Stop()
                                       handle(shown)
                                   End If
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub
End Module
