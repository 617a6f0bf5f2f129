' Records list box selection changes as undo commands. A selection is stored as a comma-separated
' string of one-based indices. The string is saved on focus and compared on each
' SelectedIndexChanged, and each real change records the previous string. GetSelected and
' RestoreSelected convert between a list box and that string format.
Imports System.Windows.Forms

Public Class ListBoxMonitor
    Inherits BaseUndoRedoMonitor

    Dim Data As Object

    Public Sub New(ByVal AUndoRedoManager As UndoRedoManager)
        MyBase.New(AUndoRedoManager)
    End Sub

    Public Overrides Function Monitor(ByVal AControl As System.Windows.Forms.Control) As Boolean
        If TypeOf AControl Is ListBox Then
            AddHandler AControl.Enter, AddressOf Control_Enter
            AddHandler DirectCast(AControl, ListBox).SelectedIndexChanged, AddressOf Control_Changed
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Get the selected items out of a listbox
    ''' </summary>
    ''' <param name="AListBox">The listbox that contains the selected items.</param>
    ''' <returns>A string with the selected items separated by commas.</returns>
    ''' <remarks>This function returns one-based index values.</remarks>
    Public Function GetSelected(ByVal AListBox As Object) As String
        Dim LIndex As Integer
        Dim LSelected As New List(Of String)

        ' Each zero-based index is stored plus one. For example, selected indices 0 and 2 give
        ' "1,3", and no selection gives an empty string.
        For Each LIndex In CType(AListBox, ListBox).SelectedIndices
            LSelected.Add(CType(LIndex + 1, String))
        Next

        Return String.Join(",", LSelected.ToArray)
    End Function

    Public Sub RestoreSelected(ByVal AListBox As Object, ByVal ASelection As String)
        Dim LSelectedList As List(Of Integer)
        Dim LIndex As Integer
        Dim LListBox As ListBox

        If Not String.IsNullOrEmpty(ASelection) Then
            ' Integer.Parse throws a FormatException if any part is not an integer.
            LSelectedList = New List(Of Integer)(Array.ConvertAll(ASelection.Split(","c), New Converter(Of String, Integer)(AddressOf Integer.Parse)))
            LListBox = CType(AListBox, ListBox)
            Select Case LListBox.SelectionMode
                Case SelectionMode.None
                ' Single selection uses only the first entry, turned back into a zero-based index.
                Case SelectionMode.One
                    LListBox.SetSelected(LSelectedList(0) - 1, True)
                Case SelectionMode.MultiSimple, SelectionMode.MultiExtended
                    ' Every item is selected or deselected depending on whether its one-based
                    ' number is in the list. For example, "1,3" on four items selects items 0 and
                    ' 2 and deselects items 1 and 3.
                    For LIndex = 0 To LListBox.Items.Count - 1
                        LListBox.SetSelected(LIndex, LSelectedList.IndexOf(LIndex + 1) >= 0)
                    Next
            End Select
        Else
            ' An empty or Nothing selection string clears the list box.
            CType(AListBox, ListBox).ClearSelected()
        End If
    End Sub

    Private Sub Control_Changed(ByVal sender As Object, ByVal e As EventArgs)
        Dim LData As String

        If Not isPerformingUndoRedo Then
            LData = GetSelected(sender)
            ' Object.Equals allows Data to be Nothing, which happens if no Enter has happened yet.
            ' Nothing never equals a string, so that first change records a command holding
            ' Nothing.
            If Not Object.Equals(Data, LData) Then
                AddCommand(UndoRedoCommandType.ctUndo, New ListBoxUndoRedoCommand(Me, DirectCast(sender, Control), Data))
                ' The stored string moves forward, so the next change records this selection as
                ' its previous state.
                Data = LData
            End If
        End If
    End Sub

    Private Sub Control_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Data = GetSelected(sender)
    End Sub

End Class
