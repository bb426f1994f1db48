using System;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Transactions;


using Database;
using Localisation;

namespace Driver_Adapter {
    /// <summary>
    /// Interface defining methods and properties that the Response Object must implement
    /// Number of Response Records is unknown until parsed into the MXAPISchema
    /// </summary>
    interface IResponse {
        ResponseRecord InstructionStatus { get;}
        BindingList<ResponseRecord> Records { get;}
        /// <summary>
        /// ResponseError is settable so a failure can be attached to the response after it is
        /// built.
        /// </summary>
        ProductError ResponseError { get; set;}
    }

    /// <summary>
    /// Interface defining methods and properties that the Response Field Object must implement
    /// </summary>
    internal interface IResponseField {
        /// <summary>
        /// Expands this field's value into SubFields; until it is called, SubFields need not
        /// reflect the value.
        /// </summary>
        void ExpandMXAPISubFields();
				string Name { get; set;}
        string FormattedName { get; set;}
        string Value { get; set;}
        BindingList<ResponseField> SubFields { get;}
	}

    /// <summary>
    /// Interface defining methods and properties that the Response Record Object must implement
    /// </summary>
    interface IResponseRecord {
        BindingList<ResponseField> Fields { get;}
        BindingList<ResponseField> PayloadFields { get;}
        /// <summary>
        /// Recoverable and ErrorDetail are settable so each record can carry its own error state
        /// apart from the response-level error.
        /// </summary>
        bool Recoverable { get; set;}
        string ErrorDetail { get; set;}
    }
}
