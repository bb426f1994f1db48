/*
 * Event argument types for the designer. One carries a new FieldStatus. The other lists the label
 * fields that were added, deleted or otherwise acted on, with the kind of action as an
 * ActionHistory value.
 */
using System;
using System.Collections.Generic;

namespace LabelDesigner
{
    public class DesignStatusChangedEventArgs : EventArgs
    {

        private readonly FieldStatus status;
        public FieldStatus Status
        {
            get { return status; }
        }
        public DesignStatusChangedEventArgs(FieldStatus status)
        {
            this.status = status;
        }
    }

    public class DesignFieldChangedEventArgs : EventArgs
    {
        #region Private Fields

        /// <summary>
        /// Only the two bool constructors set this, so the ActionHistory constructors leave it
        /// false even when the action passed is FieldAdded.
        /// </summary>
        private bool fieldAdded = false;
        private ActionHistory action;
        private LabelField[] fields;

        #endregion Private Fields
        #region Public Constructors

        /// <summary>
        /// Wraps the single field in a one-element array, so Fields has the same shape whether one
        /// field or many changed.
        /// </summary>
        public DesignFieldChangedEventArgs(bool fieldAdded, LabelField field)
        {
            this.fieldAdded = fieldAdded;
            if (fieldAdded)
            {
                action = ActionHistory.FieldAdded;
            }
            else
            {
                action = ActionHistory.FieldDeleted;
            }
            fields = new LabelField[] { field };
        }

        /// <summary>
        /// Stores the caller's array itself, so later changes to its elements show through Fields.
        /// </summary>
        public DesignFieldChangedEventArgs(bool fieldAdded, LabelField[] fields)
        {
            this.fieldAdded = fieldAdded;
            if (fieldAdded)
            {
                action = ActionHistory.FieldAdded;
            }
            else
            {
                action = ActionHistory.FieldDeleted;
            }
            this.fields = fields;
        }

        public DesignFieldChangedEventArgs(ActionHistory action, LabelField field)
        {
            this.action = action;
            this.fields = new LabelField[] { field };
        }

        public DesignFieldChangedEventArgs(ActionHistory action, LabelField[] fields)
        {
            this.action = action;
            this.fields = fields;
        }

        #endregion Public Constructors

        #region Public Properties

        public bool FieldAdded
        {
            get { return fieldAdded; }
        }

        public ActionHistory FieldAction
        {
            get { return action; }
        }

        /// <summary>
        /// Returns the array as IList, so adding or removing through it throws
        /// NotSupportedException, while replacing an element still works.
        /// </summary>
        public IList<LabelField> Fields
        {
            get { return fields; }
        }

        #endregion Public Properties
    }
}
