using System;
using System.Collections.Generic;
using KeyboardDesigner.BL.Language;
namespace KeyboardDesigner.BL.KDUtilities
{
/// Holds in memory the data for redo/undo actions
internal class UndoRedoData:IDisposable
{
private string _description;
private readonly UndoRedoAction _action;
private readonly Dictionary<object, Dictionary<string, object>> _objs = new Dictionary<object, Dictionary<string, object>>();
/// Constructor stores operation type (DATA, VIEWS) & Language desctiption
/// The action type
/// The language string key
public UndoRedoData(string description, UndoRedoAction action)
{
_description = description;
_action = action;
}
/// The current undo action type
internal UndoRedoAction Action { get { return _action; } }
/// The current language description for this action type
public string Description
{
get { return _description; }
set { _description = value; }
}
/// All stored actions for this type
internal Dictionary<object, Dictionary<string, object>> Objects { get { return _objs; } }
/// Populate the data for this undo/redo action
/// Object to handle
private void AddObject(object obj)
{
// Objects are keyed by reference equality or by their own Equals.
if (!_objs.ContainsKey(obj))
_objs.Add(obj, new Dictionary<string, object>());
}
/// Stores all properties for a given object for complete redo/undo
/// This is an undo step where not all properties were modified
/// The object to replicate
/// The property name
/// The property value
public void AddProperty(object obj, string property, object value)
{
AddProperty(obj, property, value, false);
}
/// Stores all properties for a given object for complete redo/undo
/// This is an undo step where not all properties were modified
/// The object to replicate
/// The property name
/// The property value
/// If the stored property dictionary can be replaced
public void AddProperty(object obj, string property, object value, bool forceNew)
{
try
{
AddObject(obj);
// Without forceNew the first stored value wins, so repeated calls keep the state from before the
// first change.
if (_objs[obj].ContainsKey(property))
if (forceNew)
_objs[obj].Remove(property);
if (!_objs[obj].ContainsKey(property))
_objs[obj].Add(property, Utils.CopyObject(value));
}
catch (KDException e)
{
throw new KDException("UndoRedoData::Addproperty", e);
}
catch (Exception e)
{
throw new KDException("UndoRedoData::Addproperty", e);
}
}
/// Clears memory used for undo/redo actions
public void Dispose()
{
foreach (KeyValuePair<object, Dictionary<string, object>> pair in _objs)
{
foreach (object o in pair.Value.Values)
{
if (o != null)
{
try
{
// Only values that implement IDisposable are disposed. Other stored values are just cleared.
if (typeof(IDisposable) == o.GetType().GetInterface("IDisposable", false))
((IDisposable)o).Dispose();
}
catch (InvalidCastException) { }
}
}
pair.Value.Clear();
}
_objs.Clear();
GC.SuppressFinalize(this);
}
}
}
