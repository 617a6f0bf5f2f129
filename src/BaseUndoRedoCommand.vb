''' <summary>
''' Base for one undoable change to a control. It holds the monitor, the control and the saved
''' value. Undo and Redo file the opposite command with the monitor before the subclass restores
''' that value.
''' </summary>
Public MustInherit Class BaseUndoRedoCommand
#Region "Constructors"

    ''' <summary>
    ''' To hide default constructor
    ''' </summary>
    Protected Sub New()
        ' Subclasses must chain to a constructor that takes a monitor and a control. Reaching this
        ' one throws.
        Throw New Exception("Cannot create instance with the default constructor.")
    End Sub

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoRedoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    Public Sub New(ByVal AUndoRedoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control)
        Me.New(AUndoRedoMonitor, AMonitorControl, Nothing)
    End Sub

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoRedoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    ''' <param name="AUndoRedoData">Data saved on the Undo stack for this instance</param>
    Public Sub New(ByVal AUndoRedoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control, ByVal AUndoRedoData As Object)
        _UndoRedoMonitor = AUndoRedoMonitor
        _UndoRedoControl = AMonitorControl
        _UndoRedoData = AUndoRedoData
    End Sub

#End Region

#Region "Private and protected variables"

    Private _UndoRedoMonitor As BaseUndoRedoMonitor
    Private _UndoRedoControl As Control
    Private _UndoRedoData As Object

#End Region

#Region "Public interface"

#Region "Properties"

    ''' <summary>
    ''' The Undo/Redo manager storing and managing this instance
    ''' </summary>
    ''' <remarks>(Read only)</remarks>
    Public ReadOnly Property UndoRedoMonitor() As BaseUndoRedoMonitor
        Get
            Return _UndoRedoMonitor
        End Get
    End Property

    ''' <summary>
    ''' The control that is being monitored for Undo/Redo
    ''' </summary>
    ''' <remarks>(Read only)</remarks>
    Public ReadOnly Property UndoRedoControl() As Control
        Get
            Return Me._UndoRedoControl
        End Get
    End Property

#End Region

#Region "Abstract methods"

    ''' <summary>
    ''' a string representation of this command that appears in the Undo/Redo list
    ''' </summary>
    ''' <example>
    ''' "Change Text to 'ABC'" would be a typical example
    ''' </example>
    Public MustOverride Function CommandAsText() As String

#End Region

#Region "Overridable methods"

    Public Overridable Sub Undo()
        ' CreateInstance calls the subclass's two-argument constructor, which reads the control's
        ' current value. Subclasses must call this before changing the control, so the Redo
        ' command holds the value being replaced.
        AddCommand(UndoRedoCommandType.ctRedo, Activator.CreateInstance(Me.GetType, UndoRedoMonitor, UndoRedoControl))
    End Sub

    Public Overridable Sub Redo()
        AddCommand(UndoRedoCommandType.ctUndo, Activator.CreateInstance(Me.GetType, UndoRedoMonitor, UndoRedoControl))
    End Sub

#End Region

#Region "Overridable methods"

    'Most of the classes we deal with do not need to save extra data for undo/redo
    'For those that do need it, we still need the undo/redo methods without data variables

    Public Overridable Sub Undo(ByVal RedoData As Object)
        ' Calls the subclass's three-argument constructor, so one must exist that accepts
        ' RedoData. Without it CreateInstance throws. The opposite command gets the data as given
        ' instead of reading the control.
        AddCommand(UndoRedoCommandType.ctRedo, Activator.CreateInstance(Me.GetType, UndoRedoMonitor, UndoRedoControl, RedoData))
    End Sub

    Public Overridable Sub Redo(ByVal UndoData As Object)
        AddCommand(UndoRedoCommandType.ctUndo, Activator.CreateInstance(Me.GetType, UndoRedoMonitor, UndoRedoControl, UndoData))
    End Sub

#End Region

#End Region

#Region "Helper methods"

    ''' <summary>
    ''' Filing is left to the monitor. This class never touches its stacks directly.
    ''' </summary>
    Protected Sub AddCommand(ByVal UndoRedoCommandType As UndoRedoCommandType, ByVal UndoRedoCommand As BaseUndoRedoCommand)
        Me.UndoRedoMonitor.AddCommand(UndoRedoCommandType, UndoRedoCommand)
    End Sub

    ''' <summary>
    ''' Automatically uses the CommandAsText method when calling this commands ToString method
    ''' required for the Undo/Redo command list
    ''' </summary>
    Public Overrides Function ToString() As String
        ' The Undo/Redo list shows commands through ToString, so the text comes from each
        ' subclass.
        Return CommandAsText()
    End Function

    ''' <summary>
    ''' Data stored on the Undo/Redo stack appropriate for the instantiating UndoRedoCommand
    ''' </summary>
    Protected Property UndoRedoData() As Object
        Get
            Return _UndoRedoData
        End Get
        Set(ByVal value As Object)
            _UndoRedoData = value
        End Set
    End Property

#End Region

End Class
