/*
 * Entity Framework object context for the MXBCommsModel, with its BATCH entity. The context hands
 * out BATCH, JOB and INSTRUCTION object sets, creating each one on first use. BATCH holds scalar
 * columns whose setters notify the change tracker, and it reaches its JOB and INSTRUCTIONs through
 * named model relationships. A BATCH can be built with CreateBATCH, attached through AddToBATCHes
 * or BATCHes, and saved through the inherited context methods.
 */
using System;
using System.ComponentModel;
using System.Data.Objects;
using System.Data.EntityClient;
using System.Data.Objects.DataClasses;
using System.Runtime.Serialization;
using System.Xml.Serialization;

namespace JobManager.DB
{
    /// <summary>
    /// Every constructor passes "MXBCommsEntities" as the default container name, so entity set
    /// names such as "BATCHes" resolve against that container whichever connection source is used.
    /// </summary>
    public class MXBCommsEntities : ObjectContext
    {
        /// <summary>
        /// Initializes a new MXBCommsEntities object using the connection string found in the 'MXBCommsEntities' section of the application configuration file.
        /// </summary>
        public MXBCommsEntities() : base("name=MXBCommsEntities", "MXBCommsEntities")
        {
        }

        /// <summary>
        /// Initialize a new MXBCommsEntities object.
        /// </summary>
        public MXBCommsEntities(string connectionString) : base(connectionString, "MXBCommsEntities")
        {
        }

        /// <summary>
        /// Initialize a new MXBCommsEntities object.
        /// </summary>
        public MXBCommsEntities(EntityConnection connection) : base(connection, "MXBCommsEntities")
        {
        }

        #region ObjectSet Properties
        /// <summary>
        /// Cached set for this context instance. It stays null until BATCHes is first read.
        /// </summary>
        private ObjectSet<BATCH> _BATCHes;

        public ObjectSet<BATCH> BATCHes
        {
            get
            {
                // The set is created lazily and reused on later reads. The check has no lock, so
                // two threads reading it for the first time could each create a set.
                if ((_BATCHes == null))
                {
                    _BATCHes = base.CreateObjectSet<BATCH>("BATCHes");
                }
                return _BATCHes;
            }
        }

        /// <summary>
        /// Same lazy create-and-cache pattern as BATCHes, backed by the _JOBs field declared below
        /// the property.
        /// </summary>
        public ObjectSet<JOB> JOBs
        {
            get
            {
                if ((_JOBs == null))
                {
                    _JOBs = base.CreateObjectSet<JOB>("JOBs");
                }
                return _JOBs;
            }
        }
        private ObjectSet<JOB> _JOBs;

        /// <summary>
        /// Same lazy create-and-cache pattern, keyed by the "INSTRUCTIONs" entity set name.
        /// </summary>
        public ObjectSet<INSTRUCTION> INSTRUCTIONs
        {
            get
            {
                if ((_INSTRUCTIONs == null))
                {
                    _INSTRUCTIONs = base.CreateObjectSet<INSTRUCTION>("INSTRUCTIONs");
                }
                return _INSTRUCTIONs;
            }
        }
        private ObjectSet<INSTRUCTION> _INSTRUCTIONs;

        #endregion
        #region AddTo Methods

        /// <summary>
        /// Deprecated Method for adding a new object to the BATCHes EntitySet. Consider using the .Add method of the associated ObjectSet&lt;T&gt; property instead.
        /// </summary>
        public void AddToBATCHes(BATCH bATCH)
        {
            // The string must match the entity set name used in CreateObjectSet; AddObject places
            // the entity in the Added state, and it is inserted on the next save.
            base.AddObject("BATCHes", bATCH);
        }

        /// <summary>
        /// Deprecated Method for adding a new object to the JOBs EntitySet. Consider using the .Add method of the associated ObjectSet&lt;T&gt; property instead.
        /// </summary>
        public void AddToJOBs(JOB jOB)
        {
            base.AddObject("JOBs", jOB);
        }

        /// <summary>
        /// Deprecated Method for adding a new object to the INSTRUCTIONs EntitySet. Consider using the .Add method of the associated ObjectSet&lt;T&gt; property instead.
        /// </summary>
        public void AddToINSTRUCTIONs(INSTRUCTION iNSTRUCTION)
        {
            base.AddObject("INSTRUCTIONs", iNSTRUCTION);
        }

        #endregion
    }

    [EdmEntityTypeAttribute(NamespaceName = "MXBCommsModel", Name = "BATCH")]
    [Serializable()]
    [DataContractAttribute(IsReference = true)]
    public class BATCH : EntityObject
    {
        /// <summary>
        /// A new BATCH starts with RESULT = -1, not 0. CreateBATCH does not touch RESULT, so a
        /// factory-built batch keeps -1 until a value is assigned.
        /// </summary>
        private int _RESULT = -1;

        #region Factory Method

        /// <summary>
        /// Create a new BATCH object.
        /// </summary>
        /// <param name="id">Initial value of the ID property.</param>
        /// <param name="nETWORK_ID">Initial value of the NETWORK_ID property.</param>
        /// <param name="sTORE_ID">Initial value of the STORE_ID property.</param>
        public static BATCH CreateBATCH(global::System.Int64 id, global::System.Int64 nETWORK_ID, global::System.Int64 sTORE_ID)
        {
            // Only the key and the two non-nullable Int64 columns are set here. EXECUTED_DATETIME,
            // MXAPI_PID and SCALE_ADDRESS stay null, and RESULT stays -1.
            BATCH bATCH = new BATCH();
            bATCH.ID = id;
            bATCH.NETWORK_ID = nETWORK_ID;
            bATCH.STORE_ID = sTORE_ID;
            return bATCH;
        }

        #endregion
        #region Primitive Properties

        [EdmScalarPropertyAttribute(EntityKeyProperty = true, IsNullable = false)]
        [DataMemberAttribute()]
        public global::System.Int64 ID
        {
            get
            {
                return _ID;
            }
            set
            {
                // Only the ID setter skips notification when the same value is assigned again. The
                // other setters report a change on every assignment.
                if (_ID != value)
                {
                    // ReportPropertyChanging must come before the field write and
                    // ReportPropertyChanged after it. The change tracker captures the old value
                    // between them, and without the pair the new value would not be marked
                    // modified or saved.
                    ReportPropertyChanging("ID");
                    _ID = StructuralObject.SetValidValue(value, "ID");
                    ReportPropertyChanged("ID");
                }
            }
        }
        private global::System.Int64 _ID;
        private global::System.Int64 _NETWORK_ID;

        [EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = false)]
        [DataMemberAttribute()]
        public global::System.Int64 NETWORK_ID
        {
            get
            {
                return _NETWORK_ID;
            }
            set
            {
                ReportPropertyChanging("NETWORK_ID");
                _NETWORK_ID = StructuralObject.SetValidValue(value, "NETWORK_ID");
                ReportPropertyChanged("NETWORK_ID");
            }
        }
        /// <summary>
        /// Nullable backing field: a batch that has not run yet can keep EXECUTED_DATETIME as null.
        /// </summary>
        private System.Nullable<global::System.DateTime> _EXECUTED_DATETIME;

        [EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [DataMemberAttribute()]
        public global::System.Nullable<global::System.DateTime> EXECUTED_DATETIME
        {
            get
            {
                return _EXECUTED_DATETIME;
            }
            set
            {
                ReportPropertyChanging("EXECUTED_DATETIME");
                _EXECUTED_DATETIME = StructuralObject.SetValidValue(value, "EXECUTED_DATETIME");
                ReportPropertyChanged("EXECUTED_DATETIME");
            }
        }
        /// <summary>
        /// RESULT is declared non-nullable in the model, so a batch always carries some integer,
        /// and -1 is its value before any result is stored.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = false)]
        [DataMemberAttribute()]
        public global::System.Int32 RESULT
        {
            get
            {
                return _RESULT;
            }
            set
            {
                ReportPropertyChanging("RESULT");
                _RESULT = StructuralObject.SetValidValue(value, "RESULT");
                ReportPropertyChanged("RESULT");
            }
        }
        /// <summary>
        /// Nullable, so MXAPI_PID may hold no value at all.
        /// </summary>
        private System.Nullable<global::System.Int32> _MXAPI_PID;

        [EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [DataMemberAttribute()]
        public global::System.Nullable<global::System.Int32> MXAPI_PID
        {
            get
            {
                return _MXAPI_PID;
            }
            set
            {
                ReportPropertyChanging("MXAPI_PID");
                _MXAPI_PID = StructuralObject.SetValidValue(value, "MXAPI_PID");
                ReportPropertyChanged("MXAPI_PID");
            }
        }
        private global::System.String _SCALE_ADDRESS;

        [EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [DataMemberAttribute()]
        public global::System.String SCALE_ADDRESS
        {
            get
            {
                return _SCALE_ADDRESS;
            }
            set
            {
                ReportPropertyChanging("SCALE_ADDRESS");
                // The true argument marks the column as nullable, so null is accepted. With false,
                // SetValidValue would throw a ConstraintException on null.
                _SCALE_ADDRESS = StructuralObject.SetValidValue(value, true, "SCALE_ADDRESS");
                ReportPropertyChanged("SCALE_ADDRESS");
            }
        }
        private global::System.Int64 _STORE_ID;

        [EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = false)]
        [DataMemberAttribute()]
        public global::System.Int64 STORE_ID
        {
            get
            {
                return _STORE_ID;
            }
            set
            {
                ReportPropertyChanging("STORE_ID");
                _STORE_ID = StructuralObject.SetValidValue(value, "STORE_ID");
                ReportPropertyChanged("STORE_ID");
            }
        }

        #endregion
        #region Navigation Properties

        /// <summary>
        /// Navigation properties are left out of XML and SOAP serialization but kept for
        /// DataContract serialization. IsReference on the class lets BATCH/JOB cycles serialize as
        /// references instead of recursing.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("MXBCommsModel", "FK_BATCH_JOB", "JOB")]
        public JOB JOB
        {
            get
            {
                // Reads the JOB currently tracked for this batch through the FK_BATCH_JOB
                // relationship. Setting it changes that relationship; this class has no JOB key
                // column.
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<JOB>("MXBCommsModel.FK_BATCH_JOB", "JOB").Value;
            }
            set
            {
                ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<JOB>("MXBCommsModel.FK_BATCH_JOB", "JOB").Value = value;
            }
        }
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<JOB> JOBReference
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<JOB>("MXBCommsModel.FK_BATCH_JOB", "JOB");
            }
            set
            {
                // A null assignment is ignored and leaves the existing reference in place; a
                // non-null one initialises the relationship from the given EntityReference.
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<JOB>("MXBCommsModel.FK_BATCH_JOB", "JOB", value);
                }
            }
        }
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("MXBCommsModel", "FK_INSTRUCTION_BATCH", "INSTRUCTION")]
        public EntityCollection<INSTRUCTION> INSTRUCTIONs
        {
            get
            {
                // One BATCH relates to many INSTRUCTION rows through FK_INSTRUCTION_BATCH, and
                // this returns the collection tracked for this instance.
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<INSTRUCTION>("MXBCommsModel.FK_INSTRUCTION_BATCH", "INSTRUCTION");
            }
            set
            {
                // As with JOBReference, assigning null does nothing; only a non-null collection
                // initialises the relationship.
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<INSTRUCTION>("MXBCommsModel.FK_INSTRUCTION_BATCH", "INSTRUCTION", value);
                }
            }
        }

        #endregion
    }
}
