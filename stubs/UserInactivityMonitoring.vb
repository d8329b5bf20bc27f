' Stand-in for the UserInactivityMonitoring library (a user-inactivity timer), with only the
' members the main window calls: MonitorCreator.CreateInstance(MonitorType), and on the monitor
' Interval, Enabled, SynchronizingObject, MonitorKeyboardEvents, MonitorMouseEvents and Elapsed.
' It raises Elapsed once Interval milliseconds have passed without keyboard or mouse input to the
' program (input seen through the application's message filter starts the count again).
Imports System.ComponentModel
Imports System.Timers

Namespace UserInactivityMonitoring
    Public Enum MonitorType
        UserInactivity
    End Enum

    Public Interface IInactivityMonitor
        Property Interval As Double
        Property Enabled As Boolean
        Property SynchronizingObject As ISynchronizeInvoke
        Property MonitorKeyboardEvents As Boolean
        Property MonitorMouseEvents As Boolean
        Event Elapsed As ElapsedEventHandler
    End Interface

    Public NotInheritable Class MonitorCreator
        Public Shared Function CreateInstance(type As MonitorType) As IInactivityMonitor
            Return New InactivityMonitor()
        End Function
    End Class

    Friend Class InactivityMonitor
        Implements IInactivityMonitor, IMessageFilter

        Private Const WM_KEYDOWN As Integer = &H100
        Private Const WM_SYSKEYDOWN As Integer = &H104
        Private Const WM_MOUSEMOVE As Integer = &H200
        Private Const WM_LBUTTONDOWN As Integer = &H201
        Private Const WM_RBUTTONDOWN As Integer = &H204
        Private Const WM_MBUTTONDOWN As Integer = &H207
        Private Const WM_MOUSEWHEEL As Integer = &H20A

        Private ReadOnly timer As New System.Timers.Timer() With {.AutoReset = False}
        Private filtering As Boolean

        Public Event Elapsed As ElapsedEventHandler Implements IInactivityMonitor.Elapsed

        Public Sub New()
            AddHandler timer.Elapsed, Sub(s, e) RaiseEvent Elapsed(Me, e)
        End Sub

        Public Property Interval As Double Implements IInactivityMonitor.Interval
            Get
                Return timer.Interval
            End Get
            Set(value As Double)
                timer.Interval = value
            End Set
        End Property

        Public Property Enabled As Boolean Implements IInactivityMonitor.Enabled
            Get
                Return timer.Enabled
            End Get
            Set(value As Boolean)
                timer.Enabled = value
                If value AndAlso Not filtering Then
                    Application.AddMessageFilter(Me)
                    filtering = True
                ElseIf Not value AndAlso filtering Then
                    Application.RemoveMessageFilter(Me)
                    filtering = False
                End If
            End Set
        End Property

        Public Property SynchronizingObject As ISynchronizeInvoke Implements IInactivityMonitor.SynchronizingObject
            Get
                Return timer.SynchronizingObject
            End Get
            Set(value As ISynchronizeInvoke)
                timer.SynchronizingObject = value
            End Set
        End Property

        Public Property MonitorKeyboardEvents As Boolean Implements IInactivityMonitor.MonitorKeyboardEvents
        Public Property MonitorMouseEvents As Boolean Implements IInactivityMonitor.MonitorMouseEvents

        ''' <summary>Keyboard or mouse input (as monitored) starts the inactivity count again.</summary>
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Select Case m.Msg
                Case WM_KEYDOWN, WM_SYSKEYDOWN
                    If MonitorKeyboardEvents Then Restart()
                Case WM_MOUSEMOVE, WM_LBUTTONDOWN, WM_RBUTTONDOWN, WM_MBUTTONDOWN, WM_MOUSEWHEEL
                    If MonitorMouseEvents Then Restart()
            End Select
            Return False
        End Function

        Private Sub Restart()
            If timer.Enabled Then
                timer.Stop()
                timer.Start()
            End If
        End Sub
    End Class
End Namespace
