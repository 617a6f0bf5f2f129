' Records radio button changes as undo commands. A button that becomes unchecked is remembered.
' When a button becomes checked, a command is recorded that holds the last remembered button.
Imports System.Windows.Forms

Public Class RadioButtonMonitor
    Inherits BaseUndoRedoMonitor

    Dim Data As RadioButton

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        MyBase.New(AUndoRedoManager)
    End Sub

    Public Overrides Function Monitor(ByVal AControl As System.Windows.Forms.Control) As Boolean
        If TypeOf AControl Is RadioButton Then
            AddHandler DirectCast(AControl, RadioButton).CheckedChanged, AddressOf Control_CheckedChanged
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Control_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not isPerformingUndoRedo Then
            If DirectCast(sender, RadioButton).Checked Then
                ' The command holds whichever button last raised an unchecked change. This is
                ' Nothing if no button has been unchecked since the monitor started.
                AddCommand(UndoRedoCommandType.ctUndo, New RadioButtonUndoRedoCommand(Me, DirectCast(sender, Control), Data))
            Else
                Data = DirectCast(sender, RadioButton)
            End If
        End If
    End Sub

End Class
