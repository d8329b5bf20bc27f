''' <summary>
''' Answers the message boxes that code under test shows (they would wait for a person under
''' Xvfb): while a test runs inside Answer, every message box that opens is recorded in Shown and
''' closed with the given result.
''' </summary>
Public Class Dialogs
    Public Shared ReadOnly Shown As New List(Of String)

    Public Shared Sub Answer(action As Action, Optional result As DialogResult = DialogResult.OK)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           Shown.Add(f.Text & ": " & String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(f))))
                                           f.DialogResult = result
                                           f.Close()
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
    End Sub

    ''' <summary>Runs action while each form of type T that it opens (a dialog) is handed to answer, once.</summary>
    Public Shared Sub WhenOpen(Of T As Form)(action As Action, answer As Action(Of T))
        Dim seen As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.OfType(Of T).Where(Function(x) x.GetType() Is GetType(T) AndAlso x.Visible).ToList()
                                       If seen.Add(f) Then answer(f)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub
End Class
