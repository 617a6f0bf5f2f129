''' <summary>
''' Each test shows a form of its own holding the controls under test and one more focusable
''' button, and watches it with an UndoRedoManager as Form1 does with itself.
''' </summary>
Public Class UndoRedoManagerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a fresh instance of the class for each test, so every test gets its own form,
    ''' and Dispose runs after each test.
    ''' </summary>
    Private ReadOnly form As New Form
    Private ReadOnly other As New Button

    ''' <summary>
    ''' The extra button is added ahead of the controls under test, and focus is then parked on it
    ''' after Show. No tested control starts out focused, so the first Edit is a real move of focus
    ''' into it. The same form is returned so it can be handed straight to the UndoRedoManager
    ''' constructor.
    ''' </summary>
    Private Function ShowForm(ByVal ParamArray controls() As Control) As Form
        form.Controls.Add(other)
        form.Controls.AddRange(controls)
        form.Show()
        form.ActiveControl = other
        Return form
    End Function

    ''' <summary>
    ''' Enters the control, lets change alter it, and leaves it for the other button.
    ''' </summary>
    Private Sub Edit(ByVal control As Control, ByVal change As Action)
        ' Focus moves in before the change and back out afterwards, so each edit happens between
        ' an enter and a leave of that control, as it would for a user.
        form.ActiveControl = control
        change()
        form.ActiveControl = other
    End Sub

    Private Shared Function Lines(ByVal stack As String) As String()
        ' Splits a stack dump into its lines and drops empty entries, so a trailing newline adds
        ' nothing and an empty stack yields an empty array.
        Return stack.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    <Fact>
    Public Sub RegistersEachMonitorClassOnce()
        Dim names = Lines(New UndoRedoManager().GetRegisteredUndoRedoMonitorTypes())
        ' Namespaces are cut at the last dot and the names are sorted, so registration order does
        ' not matter. A duplicate registration would add a seventh element and fail the sequence
        ' comparison.
        Assert.Equal({"CheckBoxMonitor", "ListBoxMonitor", "ListViewMonitor", "MonthCalendarMonitor", "RadioButtonMonitor", "SimpleControlMonitor"},
                     names.Select(Function(n) n.Substring(n.LastIndexOf("."c) + 1)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub TextBoxChangeIsUndoneAndRedone()
        Dim box As New TextBox With {.Text = "old"}
        Dim manager As New UndoRedoManager(ShowForm(box))
        ' Entering and leaving the box without changing it must leave the undo stack empty.
        Edit(box, Sub() Return)
        Assert.False(manager.CanUndo)

        Edit(box, Sub() box.Text = "new")
        ' The undo entry names the value it would restore, while the redo entry below names the
        ' value it would reapply.
        Assert.Equal({"Change to 'old'"}, Lines(manager.GetUndoStack()))
        manager.Undo()
        Assert.Equal("old", box.Text)
        Assert.Equal({"Change to 'new'"}, Lines(manager.GetRedoStack()))
        manager.Redo()
        Assert.Equal("new", box.Text)
    End Sub

    <Fact>
    Public Sub ThreeStateCheckBoxIsUndoneAndRedone()
        Dim box As New CheckBox With {.ThreeState = True}
        Dim manager As New UndoRedoManager(ShowForm(box))
        ' Without a prior change the box is Unchecked, which is what the undo must restore.
        Edit(box, Sub() box.CheckState = CheckState.Indeterminate)
        manager.Undo()
        Assert.Equal(CheckState.Unchecked, box.CheckState)
        manager.Redo()
        Assert.Equal(CheckState.Indeterminate, box.CheckState)
    End Sub

    <Fact>
    Public Sub RadioButtonPairIsInverted()
        Dim a As New RadioButton With {.Text = "A"}
        Dim b As New RadioButton With {.Text = "B"}
        Dim manager As New UndoRedoManager(ShowForm(a, b))
        ' The buttons are checked directly rather than through Edit. Checking B after A is
        ' recorded as one entry naming the newly checked button first.
        a.Checked = True
        b.Checked = True
        Assert.Equal("Invert 'B'/'A'", Lines(manager.GetUndoStack())(0))
        manager.Undo()
        Assert.True(a.Checked And Not b.Checked)
        manager.Redo()
        Assert.True(b.Checked And Not a.Checked)

        ' A single-button command pushed by hand goes on top of the stack, and undoing it unchecks
        ' only B.
        manager.AddCommand(UndoRedoCommandType.ctUndo, New RadioButtonUndoRedoCommand(New RadioButtonMonitor(manager), b))
        Assert.Equal("Change 'B'", Lines(manager.GetUndoStack())(0))
        manager.Undo()
        Assert.False(b.Checked)
    End Sub

    <Fact>
    Public Sub ListBoxUndoRestoresTheEarlierSelection()
        Dim many As New ListBox With {.SelectionMode = SelectionMode.MultiSimple}
        Dim one As New ListBox
        many.Items.AddRange({"a", "b", "c"})
        one.Items.AddRange({"a", "b", "c"})
        Dim manager As New UndoRedoManager(ShowForm(many, one))
        Edit(many, Sub()
                       many.SetSelected(0, True)
                       many.SetSelected(2, True)
                   End Sub)
        Edit(many, Sub() many.SetSelected(0, False))
        Edit(one, Sub() one.SelectedIndex = 1)
        Edit(one, Sub() one.SelectedIndex = 2)

        ' Undo is last-in first-out. The first undo takes one from 2 back to 1, and the second
        ' takes it from 1 back to no selection. The third restores many to indices 0 and 2,
        ' undoing the deselection of 0.
        manager.Undo()
        Assert.Equal(1, one.SelectedIndex)
        manager.Undo()
        Assert.Equal(0, one.SelectedIndices.Count)
        manager.Undo()
        Assert.Equal({0, 2}, many.SelectedIndices.Cast(Of Integer))
    End Sub

    Private Class PickingCalendar
        Inherits MonthCalendar

        Public Sub Pick(ByVal start As Date, ByVal last As Date)
            ' The range is set and DateSelected is raised in code, standing in for a pick made
            ' with the mouse.
            SelectionRange = New SelectionRange(start, last)
            OnDateSelected(New DateRangeEventArgs(start, last))
        End Sub
    End Class

    <Fact>
    Public Sub MonthCalendarSelectionIsUndoneAndRedone()
        Dim calendar As New PickingCalendar
        ' Expected texts are built with the same short "d" format as the manager output, so the
        ' assertions hold under any culture.
        Dim first As New Date(2026, 3, 2)
        Dim later As New Date(2026, 3, 9)
        Dim manager As New UndoRedoManager(ShowForm(calendar))
        ' Both picks fall inside one Edit. The undo entry still names only the first date as the
        ' selection to restore.
        Edit(calendar, Sub()
                           calendar.Pick(first, first)
                           calendar.Pick(later, later.AddDays(2))
                       End Sub)
        Assert.Equal("Select date " & first.ToString("d"), Lines(manager.GetUndoStack())(0))

        manager.Undo()
        Assert.Equal(first, calendar.SelectionStart)
        Assert.Equal({String.Format("Change to '{0} until {1}'", later.ToString("d"), later.AddDays(2).ToString("d"))}, Lines(manager.GetRedoStack()))
        manager.Redo()
        Assert.Equal(later, calendar.SelectionStart)
        Assert.Equal(later.AddDays(2), calendar.SelectionEnd)
    End Sub

    ''' <summary>
    ''' Raises the label edit events as the native control does, then applies the label.
    ''' </summary>
    Private Class EditableListView
        Inherits ListView

        Public Sub Rename(ByVal index As Integer, ByVal label As String)
            ' The events fire before the text changes, so during AfterLabelEdit the item still
            ' holds its old label, which the undo entry records as "Item 0: old".
            OnBeforeLabelEdit(New LabelEditEventArgs(index))
            OnAfterLabelEdit(New LabelEditEventArgs(index, label))
            Items(index).Text = label
        End Sub
    End Class

    <Fact>
    Public Sub ListViewLabelEditIsUndoneAndRedone()
        Dim list As New EditableListView With {.LabelEdit = True}
        list.Items.Add("old")
        Dim manager As New UndoRedoManager(ShowForm(list))
        list.Rename(0, "new")
        Assert.Equal({"Item 0: old"}, Lines(manager.GetUndoStack()))
        manager.Undo()
        Assert.Equal("old", list.Items(0).Text)
        manager.Redo()
        Assert.Equal("new", list.Items(0).Text)
    End Sub

    <Fact>
    Public Sub CanUndoAndCanRedoEventsFireOnlyOnChange()
        Dim box As New TextBox
        Dim manager As New UndoRedoManager(ShowForm(box))
        Dim undoEvents As New List(Of Boolean)
        Dim redoEvents As New List(Of Boolean)
        AddHandler manager.CanUndoChanged, Sub(s, value) undoEvents.Add(value)
        AddHandler manager.CanRedoChanged, Sub(s, value) redoEvents.Add(value)

        Edit(box, Sub() box.Text = "one")
        Edit(box, Sub() box.Text = "two")
        ' The undo stack is listed top first, so the entry restoring "one" comes before the one
        ' restoring the empty text.
        Assert.Equal({"Change to 'one'", "Change to ''"}, Lines(manager.GetUndoStack()))
        manager.Undo()
        manager.Undo()
        ' Events fire only on transitions. CanUndo reports True at the first push and False once
        ' the second undo empties the stack, while CanRedo reports True just once.
        Assert.Equal({True, False}, undoEvents)
        Assert.Equal({True}, redoEvents)

        ' A new edit after undoing clears the redo stack, so CanRedo turns False and CanUndo turns
        ' True again.
        Edit(box, Sub() box.Text = "three")
        Assert.False(manager.CanRedo)
        Assert.Equal({True, False, True}, undoEvents)
        Assert.Equal({True, False}, redoEvents)
    End Sub

    <Fact>
    Public Sub ExcludedControlsAreSkippedAndLaterControlsCanBeAdded()
        Dim inside As New TextBox
        Dim excluded As New Panel
        excluded.Controls.Add(inside)
        ' Excluding the panel also covers the box nested inside it.
        Dim manager As New UndoRedoManager(ShowForm(excluded), excluded)
        Edit(inside, Sub() inside.Text = "ignored")
        Assert.False(manager.CanUndo)

        Dim added As New TextBox
        form.Controls.Add(added)
        ' A control added after construction is only watched once it is passed to Monitor.
        manager.Monitor(added)
        Edit(added, Sub() added.Text = "seen")
        Assert.True(manager.CanUndo)
    End Sub

    <Fact>
    Public Sub AddCommandRejectsNone()
        Dim manager As New UndoRedoManager()
        ' ThrowsAny accepts an exception of any type, so the test pins down only that adding a
        ' ctNone command fails.
        Assert.ThrowsAny(Of Exception)(Sub() manager.AddCommand(UndoRedoCommandType.ctNone, Nothing))
    End Sub

End Class
