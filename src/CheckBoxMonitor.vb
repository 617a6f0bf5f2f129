' Records a check box state change as one undo command. The state is saved when the box gains
' focus and compared when it loses focus, so several clicks in one visit become one command, or
' none.
Imports System.Windows.Forms

Public Class CheckBoxMonitor
    Inherits BaseUndoRedoMonitor

    Dim Data As CheckState

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        MyBase.New(AUndoRedoManager)
    End Sub

    Public Overrides Function Monitor(ByVal AControl As System.Windows.Forms.Control) As Boolean
        If TypeOf (AControl) Is CheckBox Then
            AddHandler AControl.Enter, AddressOf Control_Enter
            AddHandler AControl.Leave, AddressOf Control_Leave
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Control_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Data = DirectCast(sender, CheckBox).CheckState
    End Sub

    Private Sub Control_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim LLeaveData As CheckState
        LLeaveData = DirectCast(sender, CheckBox).CheckState
        ' If the state ends where it started, for example Unchecked to Checked and back to
        ' Unchecked, nothing is recorded. Otherwise the command keeps the saved entry state,
        ' converted with CStr.
        If LLeaveData <> Data Then
            AddCommand(UndoRedoCommandType.ctUndo, New CheckBoxUndoRedoCommand(Me, DirectCast(sender, Control), CStr(Data)))
        End If
    End Sub
End Class
