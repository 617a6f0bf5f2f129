' Provides the shared base for monitors that watch a Windows Forms control and record undo
' commands with one UndoRedoManager. A subclass hooks the control's events in Monitor, then reads
' the manager's undo/redo flags and hands commands to the manager through this base.
Imports System.Windows.Forms

Public MustInherit Class BaseUndoRedoMonitor
    Private _UndoRedoManager As UndoRedoManager

    ''' <summary>
    ''' Returns True only when the control is of a type the subclass handles and its handlers were
    ''' attached, otherwise False.
    ''' </summary>
    Public MustOverride Function Monitor(ByVal AControl As Control) As Boolean

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        _UndoRedoManager = AUndoRedoManager
    End Sub

    Public Property UndoRedoManager() As UndoRedoManager
        Get
            Return _UndoRedoManager
        End Get
        Set(ByVal Value As UndoRedoManager)
            _UndoRedoManager = Value
        End Set
    End Property

    Public ReadOnly Property isUndoing() As Boolean
        Get
            Return UndoRedoManager.isUndoing
        End Get
    End Property

    Public ReadOnly Property isRedoing() As Boolean
        Get
            Return UndoRedoManager.isRedoing
        End Get
    End Property

    ''' <summary>
    ''' Subclasses test this flag so that control changes made while an undo or redo is applied are
    ''' not recorded again.
    ''' </summary>
    Public ReadOnly Property isPerformingUndoRedo() As Boolean
        Get
            Return UndoRedoManager.isPerformingUndoRedo
        End Get
    End Property

    Public Sub AddCommand(ByVal UndoRedoCommandType As UndoRedoCommandType, ByVal UndoRedoCommand As BaseUndoRedoCommand)
        UndoRedoManager.AddCommand(UndoRedoCommandType, UndoRedoCommand)
    End Sub

End Class
