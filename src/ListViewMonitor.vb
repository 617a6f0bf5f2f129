Imports System.Windows.Forms

''' <summary>
''' A structure, so storing it in a command as Object boxes a copy. Later changes to a monitor's
''' Data field do not alter commands already recorded.
''' </summary>
Friend Structure ListViewUndoRedoData
    Public ItemIndex As Integer
    Public LabelText As String
End Structure

''' <summary>
''' ScanAssembly registers this class because it inherits BaseUndoRedoMonitor directly. The
''' constructor taking an UndoRedoManager is required by Activator.CreateInstance.
''' </summary>
Public Class ListViewMonitor
    Inherits BaseUndoRedoMonitor

    Private Data As ListViewUndoRedoData

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        MyBase.New(AUndoRedoManager)
    End Sub

    ''' <summary>
    ''' Returning True claims the control, so the manager does not descend into its child
    ''' controls.
    ''' </summary>
    Public Overrides Function Monitor(ByVal AControl As Control) As Boolean

        If TypeOf AControl Is ListView Then

            AddHandler DirectCast(AControl, ListView).BeforeLabelEdit, AddressOf ListView_BeforeLabelEdit
            AddHandler DirectCast(AControl, ListView).AfterLabelEdit, AddressOf ListView_AfterLabelEdit

            Return True

        End If

        Return False

    End Function

    Private Sub ListView_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs)

        Data.ItemIndex = e.Item
        ' Snapshot of the item's text before editing starts; it becomes the undo state if the
        ' label changes.
        Data.LabelText = DirectCast(sender, ListView).Items.Item(e.Item).Text

    End Sub

    Private Sub ListView_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs)

        ' Edits that arrive while the manager replays a command are not recorded as new
        ' commands.
        If Not isPerformingUndoRedo Then

            ' Check whether there is a change (label edit returns null when the edit
            ' is cancelled or the label is not changed, but it may also return the
            ' unchanged text in .Label; therefore, we also compare with
            ' a stored reference of the label in a helper object; also, if the 
            ' text is actually changed, the initial label value needs to be changed
            ' as well because the ListView_BeforeLabelEdit is not called anymore (it
            ' should have been called again with new and old information)

            If e.Label IsNot Nothing AndAlso Not (Data.ItemIndex = e.Item And String.Equals(Data.LabelText, e.Label)) Then

                ' A change is detected. Add the current state (Undo) to the UndoStack

                AddCommand(UndoRedoCommandType.ctUndo, New ListViewUndoRedoCommand(Me, DirectCast(sender, Control), Data))

                ' Resets the baseline to the current text of this item.
                ListView_BeforeLabelEdit(sender, e)

            End If

        End If

    End Sub

End Class
