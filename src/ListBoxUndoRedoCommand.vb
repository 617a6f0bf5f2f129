''' <summary>
''' Command for a list box selection. The ListBoxMonitor both reads and restores the selection.
''' </summary>
Public Class ListBoxUndoRedoCommand
    Inherits BaseUndoRedoCommand

#Region "Constructors"

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control)
        MyBase.New(AUndoMonitor, AMonitorControl)
        ' UndoRedoMonitor must be a ListBoxMonitor. Otherwise DirectCast throws
        ' InvalidCastException here and in RestoreSelection.
        Me.UndoRedoData = Me.GetSelection
    End Sub

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    ''' <param name="AUndoRedoData"></param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control, ByVal AUndoRedoData As Object)
        MyBase.New(AUndoMonitor, AMonitorControl, AUndoRedoData)
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property Control() As ListBox
        Get
            Return DirectCast(UndoRedoControl, ListBox)
        End Get
    End Property

#End Region

#Region "Helper methods"

    Private Sub RestoreSelection()
        ' The saved selection is converted with CStr. Whatever GetSelected returns must therefore
        ' convert to a string.
        DirectCast(UndoRedoMonitor, ListBoxMonitor).RestoreSelected(UndoRedoControl, CStr(UndoRedoData))
    End Sub

    Private Function GetSelection() As Object
        Return DirectCast(UndoRedoMonitor, ListBoxMonitor).GetSelected(UndoRedoControl)
    End Function

#End Region

#Region "Undo/Redo"

    Public Overrides Sub Undo()
        MyBase.Undo()
        ' The opposite command is built first, while the list still holds the selection being
        ' replaced.
        RestoreSelection()
    End Sub

    Public Overrides Sub Redo()
        MyBase.Redo()
        RestoreSelection()
    End Sub

#End Region

    Public Overrides Function CommandAsText() As String
        ' Uses the same CStr text that RestoreSelection passes to the monitor.
        Return String.Format("Select {0}", CStr(UndoRedoData))
    End Function

End Class
