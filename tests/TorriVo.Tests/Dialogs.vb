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
End Class
