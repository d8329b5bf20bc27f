''' <summary>
''' Keeps the style name (Description) of each control of a form; endLoadFormShowDialog reads it
''' and Control_Style applies it.
''' </summary>
<ProvideProperty("Description", GetType(Object))>
Public Class DORVANEXStyle
    Inherits Component
    Implements IExtenderProvider

    Private ReadOnly descriptions As New Dictionary(Of Object, String)

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    Public Function CanExtend(extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return TypeOf extendee Is Control OrElse TypeOf extendee Is Component
    End Function

    Public Function GetDescription(extendee As Object) As String
        Dim value As String = Nothing
        If extendee IsNot Nothing AndAlso descriptions.TryGetValue(extendee, value) Then Return value
        Return ""
    End Function

    Public Sub SetDescription(extendee As Object, value As String)
        descriptions(extendee) = value
    End Sub
End Class

''' <summary>DORVANEXStyle under its older name.</summary>
Public Class BCGStyle
    Inherits DORVANEXStyle
    Public Sub New(container As IContainer)
        MyBase.New(container)
    End Sub
End Class
