' Tracks undo and redo commands for a tree of Windows Forms controls. When a manager is built, it
' finds each class in the executing assembly whose direct base is BaseUndoRedoMonitor, creates one
' instance of each for this manager, and walks the control tree, offering each control to those
' monitors. Monitors push commands through AddCommand. Undo and Redo pop a command and run it
' while _undoRedoCommand is set, and then refresh CanUndo and CanRedo. That flag tells monitors to
' ignore changes made by the replay, and it decides which pushes are accepted.
Imports System.Collections.Generic
Imports System.Text
Imports System.ComponentModel
Imports System.Reflection
Imports System.Linq
Imports System.Windows.Forms
Public Enum UndoRedoCommandType
    ctNone = 0
    ctUndo = 1
    ctRedo = 2
End Enum

Public Class UndoRedoManager

#Region "Variables"

    Private Control As Control = Nothing
    Private UndoRedoMonitors As List(Of BaseUndoRedoMonitor)
    Private ExcludeControls As List(Of Control)

    ''' <summary>
    ''' Shared by all managers and filled once by ScanAssembly; Nothing means the scan has not run
    ''' yet.
    ''' </summary>
    Private Shared RegisteredUndoRedoMonitorTypes As List(Of Type) = Nothing

    Private undoStack As New Stack(Of BaseUndoRedoCommand)
    Private redoStack As New Stack(Of BaseUndoRedoCommand)

    Private _undoRedoCommand As UndoRedoCommandType = UndoRedoCommandType.ctNone

    Private _canUndo As Boolean = False
    Private _canRedo As Boolean = False

#End Region

#Region "Constructors"


    Private Shared Sub ScanAssembly()
        If RegisteredUndoRedoMonitorTypes Is Nothing Then
            RegisteredUndoRedoMonitorTypes = New List(Of Type)

            Dim types As Type() = Assembly.GetExecutingAssembly().GetTypes()
            Dim t As Type
            Dim SearchFor As Type = GetType(BaseUndoRedoMonitor)
            For Each t In types
                ' Only direct subclasses match, so a class derived from another monitor is not
                ' registered. GetTypes returns types in no guaranteed order.
                If t.BaseType Is SearchFor Then
                    RegisteredUndoRedoMonitorTypes.Add(t)
                End If
            Next

        End If
    End Sub

    Private Sub InitializeUndoRedoMonitors()

        ScanAssembly()

        UndoRedoMonitors = New List(Of BaseUndoRedoMonitor)

        Dim AUndoRedoMonitorType As Type

        For Each AUndoRedoMonitorType In RegisteredUndoRedoMonitorTypes
            ' Each monitor type needs a constructor that takes the manager, otherwise
            ' CreateInstance throws.
            UndoRedoMonitors.Add(DirectCast(Activator.CreateInstance(AUndoRedoMonitorType, Me), BaseUndoRedoMonitor))
        Next AUndoRedoMonitorType


    End Sub

    Public Sub New()

        MyBase.New()

        InitializeUndoRedoMonitors()

    End Sub

    Public Sub New(ByVal AControl As Control)
        Me.New(AControl, New List(Of Control))
    End Sub



    Public Sub New(ByVal AControl As Control, ByVal AExcludeControls As List(Of Control))

        Me.New()

        ' Set before the walk because MonitorControl reads it; Nothing is allowed and means
        ' nothing is excluded.
        ExcludeControls = AExcludeControls
        MonitorControl(AControl)

    End Sub

    Public Sub New(ByVal AControl As Control, ByVal ParamArray AExcludeControls() As Control)

        Me.New(AControl, AExcludeControls.ToList)

    End Sub

#End Region

#Region "Monitoring"

    Private Sub MonitorControl(ByVal AControl As Control)

        ' An excluded control is skipped together with all of its children.
        If ExcludeControls Is Nothing OrElse Not ExcludeControls.Contains(AControl) Then

            ' Children are visited only when no monitor accepts the parent, so the children of a
            ' bound control are never offered.
            If Not BindMonitor(AControl) Then

                Dim wrkControl As Control

                For Each wrkControl In AControl.Controls

                    MonitorControl(wrkControl)

                Next wrkControl

            End If

        End If

    End Sub

    Private Function BindMonitor(ByVal AControl As Control) As Boolean

        ' Backwards search: most important things should be at the end of the list (most specialized!)

        Dim I As Integer = UndoRedoMonitors.Count - 1
        Dim bound As Boolean = False

        ' Stops at the first monitor that accepts the control; with three monitors it tries index
        ' 2, then 1, then 0.
        While I >= 0 And Not bound
            bound = UndoRedoMonitors(I).Monitor(AControl)
            I = I - 1
        End While

        Return bound

    End Function

    Public Sub Monitor(ByVal AControl As Control)

        MonitorControl(AControl)

    End Sub

#End Region

#Region "Undo/Redo Commands"

    Public Event CanUndoChanged(ByVal Sender As Object, ByVal CanUndo As Boolean)
    Public Event CanRedoChanged(ByVal Sender As Object, ByVal CanRedo As Boolean)
    Public Event UndoRedoStacksChanged(ByVal Sender As Object)

    Private Sub UpdateCanUndoRedo()

        ' The changes are worked out before the cached flags are overwritten. When the undo stack
        ' goes from 0 to 1 entries, CanUndoChanged(True) is raised; a second push raises only
        ' UndoRedoStacksChanged.
        Dim bCanUndoChanged As Boolean = (undoStack.Count > 0) <> _canUndo
        Dim bCanRedoChanged As Boolean = (redoStack.Count > 0) <> _canRedo

        _canUndo = undoStack.Count > 0
        _canRedo = redoStack.Count > 0

        If bCanUndoChanged Then RaiseEvent CanUndoChanged(Me, _canUndo)
        If bCanRedoChanged Then RaiseEvent CanRedoChanged(Me, _canRedo)

        RaiseEvent UndoRedoStacksChanged(Me)

    End Sub

    Public ReadOnly Property isUndoing() As Boolean
        Get
            Return _undoRedoCommand = UndoRedoCommandType.ctUndo
        End Get
    End Property

    Public ReadOnly Property isRedoing() As Boolean
        Get
            Return _undoRedoCommand = UndoRedoCommandType.ctRedo
        End Get
    End Property

    Public ReadOnly Property isPerformingUndoRedo() As Boolean
        Get
            Return _undoRedoCommand <> UndoRedoCommandType.ctNone
        End Get
    End Property

    Public ReadOnly Property CanUndo() As Boolean
        Get
            Return _canUndo
        End Get
    End Property

    Public ReadOnly Property CanRedo() As Boolean
        Get
            Return _canRedo
        End Get
    End Property

    Public Sub AddUndoCommand(ByVal UndoRedoCommand As BaseUndoRedoCommand)

        ' Undo pushes are dropped while undoing. While redoing they are kept so the redone step
        ' can be undone again, but the redo stack stays intact; only a push outside any replay
        ' clears it.
        If Not isUndoing Then

            undoStack.Push(UndoRedoCommand)
            If Not isRedoing Then

                redoStack.Clear()
                UpdateCanUndoRedo()

            End If

        End If

    End Sub

    Public Sub AddRedoCommand(ByVal UndoRedoCommand As BaseUndoRedoCommand)

        If Not isRedoing Then

            redoStack.Push(UndoRedoCommand)
            ' During an undo the refresh is left to Undo, which calls UpdateCanUndoRedo after the
            ' command finishes.
            If Not isUndoing Then UpdateCanUndoRedo()

        End If

    End Sub

    Public Sub AddCommand(ByVal UndoRedoCommandType As UndoRedoCommandType, ByVal UndoRedoCommand As BaseUndoRedoCommand)

        Select Case UndoRedoCommandType

            Case UndoRedoCommandType.ctUndo

                AddUndoCommand(UndoRedoCommand)

            Case UndoRedoCommandType.ctRedo

                AddRedoCommand(UndoRedoCommand)

            Case Else

                ' ctNone, or any other value, is rejected here.
                Throw New Exception("An undo or redo command could not be accepted.")

        End Select

    End Sub


    Public Sub Undo()

        If CanUndo Then

            ' The flag is set before the command runs so monitors see isPerformingUndoRedo and do
            ' not record the restored label as a new edit; it is reset only after the stacks are
            ' refreshed.
            _undoRedoCommand = UndoRedoCommandType.ctUndo
            undoStack.Pop.Undo()
            UpdateCanUndoRedo()
            _undoRedoCommand = UndoRedoCommandType.ctNone

        End If

    End Sub

    Public Sub Redo()

        If CanRedo Then

            ' Same pattern as Undo, with the redo flag.
            _undoRedoCommand = UndoRedoCommandType.ctRedo
            redoStack.Pop.Redo()
            UpdateCanUndoRedo()
            _undoRedoCommand = UndoRedoCommandType.ctNone

        End If

    End Sub

    Public Shared Function ArrayToString(ByVal ObjectArray As Object()) As String

        Dim result As New System.Text.StringBuilder
        Dim item As Object

        ' Stack.ToArray lists the top first, so the text shows the most recent command on its
        ' first line.
        For Each item In ObjectArray

            result.AppendLine(item.ToString)

        Next

        Return result.ToString

    End Function

    Public Function GetUndoStack() As String

        Return ArrayToString(undoStack.ToArray)

    End Function

    Public Function GetRedoStack() As String

        Return ArrayToString(redoStack.ToArray)

    End Function

    Public Function GetRegisteredUndoRedoMonitorTypes() As String

        Return ArrayToString(RegisteredUndoRedoMonitorTypes.ToArray)

    End Function

#End Region

End Class
