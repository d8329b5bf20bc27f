' A form class whose Load handler is empty, so loading adds no behaviour.
Option Explicit On
Friend Class Legend

    Private Sub Legend_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
