' Connects an UndoRedoManager to this form and its two text boxes, passes Undo and Redo button
' clicks to it, and reacts to its events by enabling the buttons and showing both stacks.
Partial Public Class Form1


    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to the manager's events; it is assigned only
    ''' in Form1_Load.
    ''' </summary>
    Private WithEvents frmUndoRedoManager As UndoRedoManager


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form itself and both text boxes go to the manager.
        frmUndoRedoManager = New UndoRedoManager(Me, txtRedo, txtUndo)
        MessageBox.Show(frmUndoRedoManager.GetRegisteredUndoRedoMonitorTypes())
    End Sub


    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        frmUndoRedoManager.Undo()
    End Sub


    Private Sub BtnRedo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRedo.Click
        frmUndoRedoManager.Redo()
    End Sub


    Private Sub frmUndoRedoManager_CanRedoChanged(ByVal Sender As Object, ByVal CanRedo As Boolean) Handles frmUndoRedoManager.CanRedoChanged
        btnRedo.Enabled = CanRedo
    End Sub


    Private Sub frmUndoRedoManager_CanUndoChanged(ByVal Sender As Object, ByVal CanUndo As Boolean) Handles frmUndoRedoManager.CanUndoChanged
        btnUndo.Enabled = CanUndo
    End Sub


    Private Sub frmUndoRedoManager_UndoRedoStacksChanged(ByVal Sender As Object) Handles frmUndoRedoManager.UndoRedoStacksChanged
        ' The leading vbCrLf places a line break before each stack listing.
        txtRedo.Text = vbCrLf & frmUndoRedoManager.GetRedoStack()
        txtUndo.Text = vbCrLf & frmUndoRedoManager.GetUndoStack()
    End Sub


End Class
