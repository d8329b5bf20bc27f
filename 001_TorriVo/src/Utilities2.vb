''' <summary>
''' The map and the status bar that the main window hands on to the modules: webBrowser is the
''' map, AREAS_ID the area in use; the tactic progress bar and status label are QuabeRo's.
''' </summary>
Public Module Utilities2
    Public webBrowser As MapBrowser
    Public AREAS_ID As Integer
    Public photoList As ImageList

    Public Property MyProgessBarTactic As ToolStripProgressBar
        Get
            Return QuabeRo.Utilitarios.MyProgessBarTactic
        End Get
        Set(value As ToolStripProgressBar)
            QuabeRo.Utilitarios.MyProgessBarTactic = value
        End Set
    End Property

    Public Property mystatusStripTactic As ToolStripStatusLabel
        Get
            Return QuabeRo.Utilitarios.mystatusStripTactic
        End Get
        Set(value As ToolStripStatusLabel)
            QuabeRo.Utilitarios.mystatusStripTactic = value
        End Set
    End Property
End Module
