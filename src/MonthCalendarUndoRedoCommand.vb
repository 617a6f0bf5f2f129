' Undo command for a MonthCalendar. It stores a SelectionRange as its undo data and writes that
' range back to the calendar on both Undo and Redo, after the base step runs. CommandAsText
' describes the stored range as either a single date or a span.
Imports System.Windows.Forms

Public Class MonthCalendarUndoRedoCommand
    Inherits BaseUndoRedoCommand

    Protected ReadOnly Property UndoRedoSelectionRange() As SelectionRange
        Get
            Return DirectCast(UndoRedoData, SelectionRange)
        End Get
    End Property

    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control)
        MyBase.New(AUndoMonitor, AMonitorControl)
        ' Control reads the control through UndoRedoControl, so the base constructor has to store
        ' the control before the current range can be captured here.
        UndoRedoData = Control.SelectionRange
    End Sub

    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control, ByVal AUndoRedoData As SelectionRange)
        MyBase.New(AUndoMonitor, AMonitorControl, AUndoRedoData)
    End Sub

    Public ReadOnly Property Control() As MonthCalendar
        Get
            Return DirectCast(UndoRedoControl, MonthCalendar)
        End Get
    End Property

    Public Overrides Sub Undo()
        MyBase.Undo()
        Control.SelectionRange = UndoRedoSelectionRange
    End Sub

    Public Overrides Sub Redo()
        MyBase.Redo()
        Control.SelectionRange = UndoRedoSelectionRange
    End Sub

    Public Overrides Function CommandAsText() As String
        ' Equal start and end give, for example, "Select date" plus one short date. A span gives
        ' "Change to '<start> until <end>'", using short-date formats.
        If Date.Equals(UndoRedoSelectionRange.Start, UndoRedoSelectionRange.End) Then
            Return String.Format("Select date {0}", FormatDateTime(UndoRedoSelectionRange.Start, DateFormat.ShortDate))
        Else
            Return String.Format("Change to '{0}'", String.Format("{0} until {1}", FormatDateTime(UndoRedoSelectionRange.Start, DateFormat.ShortDate), FormatDateTime(UndoRedoSelectionRange.End, DateFormat.ShortDate)))
        End If
    End Function
End Class
