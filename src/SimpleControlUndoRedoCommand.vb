''' <summary>
''' Command for any control whose state is its Text. The saved value is a string.
''' </summary>
Public Class SimpleControlUndoRedoCommand
    Inherits BaseUndoRedoCommand

#Region "Constructors"

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control)
        MyBase.New(AUndoMonitor, AMonitorControl)
        ' Runs inside the base Undo and Redo as well. There the control still shows the value
        ' about to be replaced, which becomes the opposite command's data.
        Me.UndoRedoData = MyBase.UndoRedoControl.Text 'grab then update
    End Sub

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    ''' <param name="AUndoRedoData"></param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control, ByVal AUndoRedoData As String)
        MyBase.New(AUndoMonitor, AMonitorControl, AUndoRedoData)
    End Sub

#End Region

#Region "Undo/Redo"

    Public Overrides Sub Undo()
        MyBase.Undo()
        ' MyBase.Undo must run first. Setting Text earlier would make the Redo command capture the
        ' restored text instead of the current one.
        UndoRedoControl.Text = UndoRedoText
    End Sub

    Public Overrides Sub Redo()
        MyBase.Redo()
        UndoRedoControl.Text = UndoRedoText
    End Sub

#End Region

#Region "Helper methods"

    ''' <summary>
    ''' Because we are setting the data for this command to a Visual Basic string, 
    ''' that will be passed to the derived classes, we need to make sure that the 
    ''' setting is readonly
    ''' </summary>
    Protected ReadOnly Property UndoRedoText() As String
        Get
            Return CStr(Me.UndoRedoData)
        End Get
    End Property

    ''' <summary>
    ''' a string representation of this command that appears in the Undo/Redo list
    ''' </summary>
    ''' <example>
    ''' "Change Text to 'ABC'" would be a typical example
    ''' </example>
    Public Overrides Function CommandAsText() As String
        ' For saved text "ABC" this gives "Change to 'ABC'".
        Return String.Format("Change to '{0}'", UndoRedoText)
    End Function

#End Region


End Class
