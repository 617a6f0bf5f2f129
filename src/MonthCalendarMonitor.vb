' Records MonthCalendar date selections as undo commands. The selection range is saved on focus.
' Each DateSelected that is not caused by an undo or redo is compared with the saved range. A
' difference records the old range and then replaces it.
Imports System.Windows.Forms

Public Class MonthCalendarMonitor
    Inherits BaseUndoRedoMonitor

    Dim Data As SelectionRange

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        MyBase.New(AUndoRedoManager)
    End Sub

    Public Overrides Function Monitor(ByVal AControl As System.Windows.Forms.Control) As Boolean
        If TypeOf AControl Is MonthCalendar Then
            AddHandler AControl.Enter, AddressOf Control_Enter
            AddHandler DirectCast(AControl, MonthCalendar).DateSelected, AddressOf Control_DateSelected
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Control_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Data = DirectCast(sender, MonthCalendar).SelectionRange
    End Sub

    Private Sub Control_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs)
        Dim LData As SelectionRange

        If Not isPerformingUndoRedo Then
            LData = DirectCast(sender, MonthCalendar).SelectionRange
            ' If Enter has not run yet, Data is Nothing, so the first selection always records a
            ' command with Nothing as its data. Otherwise only a change in start or end date
            ' counts.
            If Data Is Nothing OrElse Not (Data.Start = LData.Start And Data.End = LData.End) Then
                AddCommand(UndoRedoCommandType.ctUndo, New MonthCalendarUndoRedoCommand(Me, DirectCast(sender, Control), Data))
                Data = LData
            End If
        End If
    End Sub
End Class
