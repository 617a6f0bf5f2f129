Imports System
Imports System.Windows.Forms

''' <summary>
''' Command for swapping a pair of radio buttons: this control and the partner held as data. With no
''' partner, only this button changes.
''' </summary>
Public Class RadioButtonUndoRedoCommand
    Inherits BaseUndoRedoCommand

#Region "Constructors"

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control)
        MyBase.New(AUndoMonitor, AMonitorControl)
        Me.UndoRedoData = Nothing 'no partner: only this button changes
    End Sub

    ''' <summary>
    ''' Stores the information required to re/un-execute the Undo/Redo process
    ''' </summary>
    ''' <param name="AUndoMonitor">Undo/Redo manager that will store this instance</param>
    ''' <param name="AMonitorControl">Control that the instance is monitoring for Undo/Redo</param>
    ''' <param name="AUndoRedoData">Radio button that is/was checked</param>
    Public Sub New(ByVal AUndoMonitor As BaseUndoRedoMonitor, ByVal AMonitorControl As Control, ByVal AUndoRedoData As Control)
        MyBase.New(AUndoMonitor, AMonitorControl, AUndoRedoData)
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property Control() As RadioButton
        Get
            Return DirectCast(UndoRedoControl, RadioButton)
        End Get
    End Property

    Protected ReadOnly Property UndoRedoRadioButton() As RadioButton
        Get
            Return DirectCast(UndoRedoData, RadioButton)
        End Get
    End Property

#End Region

#Region "Undo/Redo"

    Public Overrides Sub Undo()
        ' Passing the partner makes the opposite command use the three-argument constructor. Redo
        ' then swaps the same pair back instead of re-reading Checked.
        MyBase.Undo(UndoRedoRadioButton)
        ' Undo clears this button and checks the partner. With no partner, the button is left
        ' unchecked.
        Control.Checked = False
        If UndoRedoRadioButton IsNot Nothing Then UndoRedoRadioButton.Checked = True
    End Sub

    Public Overrides Sub Redo()
        MyBase.Redo(UndoRedoRadioButton)
        ' Redo is the mirror image: the partner is cleared and this button checked.
        If UndoRedoRadioButton IsNot Nothing Then UndoRedoRadioButton.Checked = False
        Control.Checked = True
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
        ' For buttons "A" and "B" this gives "Invert 'A'/'B'". With no partner it gives "Change
        ' 'A'".
        If UndoRedoRadioButton IsNot Nothing Then
            Return String.Format("Invert '{0}'/'{1}'", Control.Text, UndoRedoRadioButton.Text)
        Else
            Return String.Format("Change '{0}'", Control.Text)
        End If
    End Function

#End Region

End Class
