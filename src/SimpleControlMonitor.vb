' Records text changes in text boxes, combo boxes, date pickers, numeric up-downs and masked text
' boxes as undo commands. The control's Text is saved on focus and compared on leave. A difference
' records one command holding the entry text.
Imports System.Windows.Forms

Public Class SimpleControlMonitor
    Inherits BaseUndoRedoMonitor

    Dim Data As String

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        MyBase.New(AUndoRedoManager)
    End Sub

    Public Overrides Function Monitor(ByVal AControl As System.Windows.Forms.Control) As Boolean
        ' The non-short-circuit Or evaluates every type test, and any match is enough.
        If TypeOf (AControl) Is TextBox Or TypeOf (AControl) Is ComboBox Or TypeOf (AControl) Is DateTimePicker Or TypeOf (AControl) Is NumericUpDown Or TypeOf (AControl) Is MaskedTextBox Then
            AddHandler AControl.Enter, AddressOf Control_Enter
            AddHandler AControl.Leave, AddressOf Control_Leave
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Control_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Data = DirectCast(sender, Control).Text
    End Sub

    Private Sub Control_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim LLeaveData As String
        LLeaveData = DirectCast(sender, Control).Text
        ' The comparison is ordinal and case-sensitive, so "abc" changed to "ABC" counts as a
        ' change. Editing back to the entry text records nothing.
        If Not String.Equals(LLeaveData, Data) Then
            AddCommand(UndoRedoCommandType.ctUndo, New SimpleControlUndoRedoCommand(Me, DirectCast(sender, Control), Data))
        End If
    End Sub
End Class
