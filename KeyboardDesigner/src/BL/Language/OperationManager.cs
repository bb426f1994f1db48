using KeyboardDesigner.BL.KDUtilities;
using System;

namespace KeyboardDesigner.BL.Language
{
    /// <summary>
    /// Collection of all operations supported by the scaling file.
    /// The AbstractCollection class is used to synchronize the collections from the memory table to the
    /// scaling file
    /// It could have parent child relationships between the operations, the child operation gets all of it's
    /// functionalities from it's base operation and is treated as read only.
    /// </summary>
    [Serializable]
    class OperationManager : AbstractCollection<OperationDetails>
    {
        /// <summary>
        /// Adds a new operation to the kepoard designer
        /// </summary>
        /// <param name="ID">Operation ID</param>
        /// <param name="name">Name of the operation which is different from ID</param>
        /// <returns> Returns the OperationDetails onject being added to the manager</returns>
        public OperationDetails AddOpration(int ID, string name)
        {
            // A name of "0" is replaced by the id as text, so id 42 becomes "42". Id 11 keeps "0".
            if(name.Equals("0", StringComparison.CurrentCultureIgnoreCase) && ID != 11)
            {
                name = ID.ToString("0", KDGlobal.FormatProvider);
            }
            OperationDetails details = new OperationDetails(ID, name);
            try
            {
                Add(details);
            }
            catch(KDException except)
            {
                // A KDException from Add is rethrown with this method named as the source and the
                // original kept as inner exception. Other exceptions pass through unchanged.
                throw new KDException(this.GetType().Name + "::AddOperation", except.Message, except);
            }
            return details;
        }

        /// <summary>
        /// Finds the operation into the collection
        /// </summary>
        /// <param name="ID">Operation ID</param>
        /// <returns>Returns the instance of Operation if the name is matched</returns>
        public OperationDetails FindOperation(int ID)
        {
            // Linear search. It returns the first match, or null if none.
            foreach(OperationDetails operation in this)
            {
                if(operation.OperationID == ID)
                {
                    return operation;
                }
            }
            return null;
        }
    }
}
