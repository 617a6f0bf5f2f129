''' <summary>
''' Records one ListView item label edit as an undoable step, holding the item index and label text
''' that the monitor captured. Undo and Redo both take a snapshot of the item's current label, pass
''' it to the base class, and then write the stored label back onto the item at the stored index, so
''' that index must still exist in the list when the command runs.
''' </summary>
Public Class ListViewUndoRedoCommand
    Inherits BaseUndoRedoCommand

    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As System.Windows.Forms.Control)
        MyBase.New(AUndoMonitor, AMonitorControl) ' temp for compiler...
        Debug.Assert(False, "This constructor cannot be used because creating the current state of the control should be done at the actual undo or redo action!")
    End Sub

    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As System.Windows.Forms.Control, ByVal AUndoRedoData As Object)
        MyBase.New(AUndoMonitor, AMonitorControl, AUndoRedoData)
    End Sub

#Region "Properties"

    Public ReadOnly Property Control() As System.Windows.Forms.ListView
        Get
            Return DirectCast(UndoRedoControl, System.Windows.Forms.ListView)
        End Get
    End Property

    Private ReadOnly Property Data() As ListViewUndoRedoData
        Get
            Return DirectCast(UndoRedoData, ListViewUndoRedoData)
        End Get
    End Property

#End Region

    Private Function GetCurrentStateData() As ListViewUndoRedoData
        Dim AData As ListViewUndoRedoData
        AData.ItemIndex = Data.ItemIndex
        ' Read from the live control here, so this is the label at the moment of the undo or redo.
        AData.LabelText = Control.Items.Item(Data.ItemIndex).Text
        Return AData
    End Function

    Public Overrides Sub Undo()

        ' The snapshot has to be taken before the text is overwritten on the next line, or it
        ' would hold the restored label.
        MyBase.Undo(GetCurrentStateData)

        Control.Items.Item(Data.ItemIndex).Text = Data.LabelText

    End Sub

    Public Overrides Sub Redo()

        MyBase.Redo(GetCurrentStateData)

        Control.Items.Item(Data.ItemIndex).Text = Data.LabelText

    End Sub

    Public Overrides Function CommandAsText() As String

        ' With index 2 and label "Total" this gives "Item 2: Total".
        Return String.Format("Item {0}: {1}", Data.ItemIndex, Data.LabelText)

    End Function

End Class
