Imports System
Imports System.Windows.Forms

''' <summary>
''' Command for a check box. The saved value is a boxed CheckState, so all three states (Checked,
''' Unchecked, Indeterminate) round-trip.
''' </summary>
Public Class CheckBoxUndoRedoCommand
    Inherits BaseUndoRedoCommand

#Region "Constructors"

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control)
        MyBase.New(AUndoMonitor, AMonitorControl)
        Me.UndoRedoData = Me.Control.CheckState 'grab then update
    End Sub

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    ''' <param name="AUndoRedoData"></param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control, ByVal AUndoRedoData As String)
        ' The base Undo and Redo build the opposite command with the two-argument constructor
        ' only. This overload is not reached from them.
        MyBase.New(AUndoMonitor, AMonitorControl, AUndoRedoData)
    End Sub

#End Region

#Region "Properties"

    Protected ReadOnly Property UndoRedoCheckState() As CheckState
        Get
            ' CType converts the stored object back to CheckState. The data must be a CheckState
            ' or convertible to one.
            Return CType(UndoRedoData, CheckState)
        End Get
    End Property

    Public ReadOnly Property Control() As CheckBox
        Get
            Return DirectCast(UndoRedoControl, CheckBox)
        End Get
    End Property

#End Region

#Region "Undo/Redo"

    Public Overrides Sub Undo()
        MyBase.Undo()
        ' MyBase.Undo runs first, so the Redo command records the CheckState in place before this
        ' assignment.
        Control.CheckState = UndoRedoCheckState
    End Sub

    Public Overrides Sub Redo()
        MyBase.Redo()
        Control.CheckState = UndoRedoCheckState
    End Sub

#End Region

#Region "Helper methods"

    ''' <summary>
    ''' a string representation of this command that appears in the Undo/Redo list
    ''' </summary>
    ''' <example>
    ''' "Change Text to 'ABC'" would be a typical example
    ''' </example>
    Public Overrides Function CommandAsText() As String
        ' For Indeterminate this gives "Change to 'Indeterminate'".
        Return String.Format("Change to '{0}'", UndoRedoCheckState.ToString)
    End Function

#End Region

End Class
