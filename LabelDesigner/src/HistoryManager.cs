/*
 * Keeps one shared, last-in-first-out stack of undo records for the whole process. Callers get the
 * single HistoryManager from RetrieveManager, record each edit through one of the push methods,
 * and later pop records with Undo. Each push method tags its payload with an ActionHistory value,
 * and HistoryData pairs the two. Array payloads are stored as shallow copies: later changes to the
 * caller's array leave the record alone, but the LabelField objects inside are shared. Only
 * creation of the instance is locked; the stack has no locking of its own.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace LabelDesigner
{
    class HistoryManager
    {
        /// <summary>
        /// Guards the lazy creation in RetrieveManager so two threads calling at once still get the
        /// same instance.
        /// </summary>
        private static readonly object lockObj = new object();
        private static HistoryManager _instance = null;

        private Stack<HistoryData> undoStack = new Stack<HistoryData>();

        private HistoryManager()
        {
        }

        public static HistoryManager RetrieveManager()
        {
            lock (lockObj)
            {
                if(_instance == null)
                {
                    _instance = new HistoryManager();
                }
            }

            return _instance;
        }

        public HistoryData Undo()
        {
            // On an empty stack this returns an ActionHistory.None record with null Data instead
            // of throwing, so callers must check Action before using Data.
            if(undoStack.Count > 0)
            {
                return undoStack.Pop();
            }
            else
            {
                return new HistoryData(LabelDesigner.ActionHistory.None, null);
            }  
        }

        public void FieldAdded(LabelField field)
        {
            undoStack.Push(new HistoryData(LabelDesigner.ActionHistory.FieldAdded, field));
        }

        public void FieldAdded(LabelField[] fields)
        {
            // Array.Clone copies only the array, so moving or editing a field later also changes
            // what this record holds.
            undoStack.Push(new HistoryData(LabelDesigner.ActionHistory.FieldAdded, fields.Clone()));
        }

        public void AttributeChanged(AttributeStruct attributeStruct)
        {
            undoStack.Push(new HistoryData(LabelDesigner.ActionHistory.AttributeChanged, attributeStruct));
        }

        public void AttributeChanged(List<AttributeStruct> attributeStructList)
        {
            // The list is stored by reference, so adding to or removing from it after this call
            // changes the record.
            undoStack.Push(new HistoryData(LabelDesigner.ActionHistory.AttributeChanged, attributeStructList));
        }
        
        public void FieldDeleted(LabelField[] fields)
        {
            undoStack.Push(new HistoryData(LabelDesigner.ActionHistory.FieldDeleted, fields.Clone()));
        }

        public void FieldMoveResize(LabelField[] fields)
        {
            undoStack.Push(new HistoryData(LabelDesigner.ActionHistory.FieldMoveResize, fields.Clone()));
        }

        public void Clear()
        {
            undoStack.Clear();
        }

        public bool HasUndo()
        {
            if (undoStack.Count > 0)
            {
                return true;
            }
            else
            {
                return false;
            }
        }
    }

    /// <summary>
    /// Immutable pair of an action tag and its payload; Data must be cast by the reader according
    /// to Action.
    /// </summary>
    public class HistoryData
    {
        private ActionHistory _action;
        private object _data;

        public HistoryData(ActionHistory action, object data)
        {
            _action = action;
            _data = data;
        }

        public ActionHistory Action
        {
            get { return _action; }
        }

        public object Data
        {
            get { return _data; }
        }
    }
}
