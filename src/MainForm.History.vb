' Tracks whether the open document is saved and keeps undo and redo histories as serialized byte
' snapshots of the whole document; it also blocks keyboard activation of the window's system menu.
' Setting IsSaved is the recording step: it syncs the saved flag with AppState, then serializes
' AppState.Document and appends the bytes to _undoHistory unless they match the newest entry.
' Setting it to True first empties both histories, so the saved state becomes the only baseline.
' With no image loaded, both histories are just emptied. UpdateHistoryButtons is called after each
' change to the histories.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in the class can attach to the events of these
    ''' menu items, context menus and picture boxes.
    ''' </summary>
    Private WithEvents HelpAboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpOnePointMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SizeB4MenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeB4LandscapeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeB4PortraitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SizeA3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA3LandscapeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA3PortraitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SizeA2PortraitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SizeA2NMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA2NLandscapeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA2NPortraitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageEditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageEditPaintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageEditSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ImageEditContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents StampMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampInsertTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents StampCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents StampEditTextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents StampOrderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampOrderTopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampOrderFrontMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampOrderSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents StampOrderBackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampOrderLastMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents StampPasteFromContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents StampInsertTextFromContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MenuShowPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents RedoPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents UndoPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents StampSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents StampListViewMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' WM_SYSCOMMAND carrying SC_KEYMENU, which Windows sends when Alt or F10 opens the menu,
    ''' returns before the base handler, so that key press does nothing; every other message goes to
    ''' MyBase.WndProc.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = 274
        Const SC_KEYMENU As Integer = 61696
        Dim wPARAM As Integer
        If m.Msg = WM_SYSCOMMAND Then
            wPARAM = m.WParam.ToInt32
            If wPARAM = SC_KEYMENU Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Property IsSaved As Boolean
        Get
            ' Without a loaded document there is nothing to save, whatever _isSaved holds.
            Return Not AppState.Document.HasImage OrElse _isSaved
        End Get
        Set(value As Boolean)
            ' Both flags are updated before any early return, so AppState.IsModified is always the
            ' opposite of the value just set.
            _isSaved = value
            AppState.IsModified = Not value
            ' With no image there is nothing to snapshot, so the histories are emptied whatever
            ' value was set.
            If Not AppState.Document.HasImage Then
                _undoHistory.Clear()
                _redoHistory.Clear()
                UpdateHistoryButtons()
                Return
            End If
            ' A save makes the current document the new starting point, so the undo list restarts
            ' with only the snapshot added below.
            If value Then
                _undoHistory.Clear()
                _redoHistory.Clear()
            End If
            Dim formatter As BinaryFormatter
            Dim snapshot As Byte()
            Dim stream As New MemoryStream()
            formatter = New BinaryFormatter()
            ' The snapshot is a complete serialized copy of the document, so later edits to the
            ' live object leave stored history entries unchanged.
            formatter.Serialize(stream, AppState.Document)
            stream.Position = 0
            ' The upper bound is Length - 1, so a 1024-byte stream gives a 1024-element array,
            ' indices 0 to 1023, which the Read fills from position 0.
            snapshot = New Byte(CInt(stream.Length - 1)) {}
            stream.Read(snapshot, 0, CInt(stream.Length))
            stream.Close()
            stream.Dispose()
            stream = Nothing
            ' If the new bytes equal the newest undo entry, the method returns, so no duplicate is
            ' added and the redo list is left as it was.
            If _undoHistory.Count > 0 Then
                Dim last As Byte() = _undoHistory(_undoHistory.Count - 1)
                If snapshot.SequenceEqual(last) Then
                    Return
                End If
            End If
            ' A real change goes on the undo list and makes any redo entries stale, so they are
            ' cleared.
            _undoHistory.Add(snapshot)
            _redoHistory.Clear()
            UpdateHistoryButtons()
        End Set
    End Property
End Class
