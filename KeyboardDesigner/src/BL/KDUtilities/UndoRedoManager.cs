using System.Collections.Generic;
using KeyboardDesigner.BL.Language;
namespace KeyboardDesigner.BL.KDUtilities
{
/// This class handles the undo/redo stacks
internal class UndoRedoManager
{
/// <summary>
/// Managers are shared process-wide by name, so two screens using the same name share one history.
/// </summary>
private static readonly Dictionary<string, UndoRedoManager> _actionManagers = new Dictionary<string, UndoRedoManager>();
private readonly List<UndoRedoData> _undoStack;
private readonly List<UndoRedoData> _redoStack;
/// Constructor
protected UndoRedoManager() : this(50) {}
private readonly int _maxUndo = 50;
/// Constructor
/// How many items to keep in memory optional: 50
protected UndoRedoManager(int maxLevel)
{
_maxUndo = maxLevel;
// The undo list is preallocated to its limit, while the redo list grows without a cap.
_undoStack = new List<UndoRedoData>(maxLevel);
_redoStack = new List<UndoRedoData>();
}
/// Static method to create an undo/redo manager
/// String id to this manager
/// An UndoRedoManager for the desired manager
/// The string id must be the same for a group (e.g mapping or import) of editable items (e.g. charachters or keyboards)
public static UndoRedoManager GetUndoRedoManager(string name)
{
return GetUndoRedoManager(name, 50, false);
}
/// Static method to create an undo/redo manager
/// String id to this manager
/// How many actions to keep in memory
/// If this should clear this undo redo stack if it is a new name
/// An UndoRedoManager for the desired manager
/// The string id must be the same for a group (e.g mapping or import) of editable items (e.g. charachters or keyboards)
public static UndoRedoManager GetUndoRedoManager(string name, int maxLevel, bool forceNew)
{
lock (_actionManagers)
{
// forceNew disposes the stored data of the old stacks before discarding them.
if (forceNew && _actionManagers.ContainsKey(name))
{
_actionManagers[name].Clear();
_actionManagers.Remove(name);
}
if (!_actionManagers.ContainsKey(name))
{
UndoRedoManager manager = new UndoRedoManager(maxLevel);
_actionManagers.Add(name, manager);
}
return _actionManagers[name];
}
}
/// Add an undo step
/// Name of action to undo if ToolStrip in need for feedback
/// Specific action to undo
/// A data UndoRedoData object to be populated with the right data
public UndoRedoData AddUndo(string description, UndoRedoAction action)
{
UndoRedoData data = new UndoRedoData(description, action);
// Index 0 is the top of the stack, and new steps push older ones toward the end.
_undoStack.Insert(0, data);
// A new action makes redo history invalid.
_redoStack.Clear();
// The oldest steps beyond the limit are dropped without being disposed.
while (_undoStack.Count > _maxUndo)
_undoStack.RemoveAt(_undoStack.Count - 1);
return data;
}
/// Perform the top undo step and pop into redo
/// A data UndoRedoData object to be populated with the right data
/// The undo step to being popped and perform
public UndoRedoData Undo(UndoRedoData undo)
{
if (_undoStack.Count < 1)
return null;
UndoRedoData data = _undoStack[0];
_undoStack.RemoveAt(0);
undo.Description = data.Description;
// The caller's fresh data object, which captures the current state, becomes the redo step, and it
// takes the undone step's description.
_redoStack.Insert(0, undo);
return data;
}
/// Check for top undo step
/// The top undo step to be performed / null if none is left
public UndoRedoData PreviewUndo()
{
if (_undoStack.Count < 1)
return null;
return _undoStack[0];
}
/// Perform the top redo step and pop into undo
/// A data UndoRedoData object to be populated with the right data
/// The redo step to being popped and perform
public UndoRedoData Redo(UndoRedoData redo)
{
if (_redoStack.Count < 1)
return null;
UndoRedoData data = _redoStack[0];
_redoStack.RemoveAt(0);
redo.Description = data.Description;
_undoStack.Insert(0, redo);
return data;
}
/// Check for top redo step
/// The top redo step to be performed / null if none is left
public UndoRedoData PreviewRedo()
{
if (_redoStack.Count < 1)
return null;
return _redoStack[0];
}
/// Removes the top redo item (cleanup for failed performed undos)
public void RemoveLastRedo()
{
if (_redoStack.Count < 1)
return;
// This undoes the push made by a failed Undo, so the stacks stay consistent.
_redoStack.RemoveAt(0);
}
/// Static method to delete an undo/redo manager
/// String id to this manager
public static void DeleteUndoRedoManager(string name)
{
// Unlike GetUndoRedoManager, this runs without taking the lock.
if (_actionManagers.ContainsKey(name))
{
UndoRedoManager manager = _actionManagers[name];
manager?.Clear();
_actionManagers.Remove(name);
}
}
/// Check if there is any undo step left
public bool IsUndoAvailable => _undoStack.Count > 0;
/// Check if there is any redo step left
public bool IsRedoAvailable => _redoStack.Count > 0;
/// Clears all steps in both stacks
public void Clear()
{
// Stored property copies may own resources, so each step is disposed before the lists are emptied.
for (int i = 0; i < _undoStack.Count; ++i)
_undoStack[i].Dispose();
for (int i = 0; i < _redoStack.Count; ++i)
_redoStack[i].Dispose();
_undoStack.Clear();
_redoStack.Clear();
}
}
}
