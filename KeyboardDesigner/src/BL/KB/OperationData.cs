/*
 * Holds the operation assigned to a key: a fixed operation ID plus two TableItem references. The
 * supported-operation definitions, loaded through ScaleOperation.LoadOperation, decide how the
 * references are checked for range (IsComplete) and validity (AreReferencesValid). They also
 * decide how the operation is named and shown (Name, ToString, ToToolTipText). Each reference
 * setter clones the incoming item and registers SetItemDescription as its callback; that callback
 * fills in the item's display name and Valid flag from the operation's table. Conversions to and
 * from int let an operation stand in for its ID, with ID 0 meaning no operation.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.BL.KB
{
	/// <summary>
	/// OperationData class
	/// </summary>
	[Serializable]
	internal class OperationData : AbstractObject, ICustomTypeDescriptor, IEquatable<OperationData>
	{
		#region Private members
		[NonSerialized]
		private PropertyDescriptorCollection _properties;
		#endregion

		#region Operator overloads
		/// <summary>
		/// A null operation converts to 0, the same ID used for no operation.
		/// </summary>
		public static implicit operator int(OperationData data)
		{
			if (data == null)
				return 0;
			return data.OperationID;
		}

		public static implicit operator OperationData(int operationId)
		{
			// ID 0 maps to the shared Empty instance; any other ID gets a new object with default
			// references.
			if (operationId == 0)
				return OperationData.Empty;
			return new OperationData(operationId);
		}
		#endregion

		#region IEquatable<OperationData> Members

		/// <summary>
		/// Two operations are equal when their IDs match and both references compare equal through
		/// TableItem.Equals; parent key and parent are not compared.
		/// </summary>
		public bool Equals(OperationData obj)
		{
			if (obj == null)
				return false;

			if (OperationID != obj.OperationID)
				return false;
			if (!Reference1.Equals(obj.Reference1))
				return false;
			if (!Reference2.Equals(obj.Reference2))
				return false;

			return true;
		}

		public override bool Equals(object obj)
		{
			return Equals(obj as OperationData);
		}

		public override int GetHashCode()
		{
			return base.GetHashCode();
		}

		#endregion

		#region Clone
		/// <summary>
		/// The references go through the property setters rather than straight to the fields, so
		/// the copy receives its own clones bound to itself as owner.
		/// </summary>
		public override object Clone()
		{
			return new OperationData(OperationID)
			{
				ParentKeyID = ParentKeyID,
				Reference1 = Reference1,
				Reference2 = Reference2,
				Parent = this.Parent
			};
		}
		#endregion

		#region IsComplete

		[Browsable(false)]
		public bool IsComplete
		{
			get
			{
				// Reports incomplete only when the operation is known, Reference1 is required, and
				// the references fall outside their ranges. Reference1 must be in
				// Min_range_1..Max_range_1, and Reference2 must be in its own range when required.
				// For example, with a required range of 1..99, a Reference1 ID of 0 returns false.
				// ID 0, a failed definitions load or an unknown operation count as complete.
				if (OperationID == 0)
					return true;
				LoadResult<ScaleOperation> result = ScaleOperation.LoadOperation();
				if (!result.Success)
					return true;
				ScaleOperation opLang = result.ReturnObject;
				OperationDetails opDescr = opLang.OperationsSupported.FindOperation(OperationID);
				if (opDescr != null)
				{
					if (opDescr.IsReferenceRequired(ReferenceType.Reference1))
					{
						if (Reference1.ID >= opDescr.Min_range_1 && Reference1.ID <= opDescr.Max_range_1)
						{
							if (opDescr.IsReferenceRequired(ReferenceType.Reference2))
							{
								if (Reference2.ID >= opDescr.Min_range_2 && Reference2.ID <= opDescr.Max_range_2)
									return true;
							}
							else
								return true;
						}
					}
					else
						return true;
				}
				else
					return true;
				return false;
			}
		}
		#endregion

		#region Reference2
		private TableItem _reference2 = new TableItem(0);
		private bool useCacheFor2;
		/// <summary>
		/// Second of the required references for an operation
		/// </summary>
		[KDPropertyMapping("behaviour", "reference_2")]
		[Editor(typeof(ReferenceListEditor), typeof(UITypeEditor))]
		[Category("BEHAVIOUR")]
		[Description("2ND REFERENCE NEEDED BY THE OPERATION.")]
		[DisplayName("REFERENCE 2")]
		[Browsable(true)]
		[TypeConverter(typeof(PickUpListConverter))]
		public TableItem Reference2
		{
			get
			{
				// The flag is cleared by the setter, so the next read after storing null replaces
				// it with a TableItem of ID 0. The getter therefore never returns null.
				if (!useCacheFor2)
				{
					if (_reference2 == null)
						_reference2 = new TableItem(0);
					useCacheFor2 = true;
				}
				return _reference2;
			}
			set
			{
				// The value is cloned before the change notification, so the caller's item is
				// never bound to this operation. A true result from OnPropertyChange cancels the
				// assignment. Otherwise the name is cleared, the description callback is attached,
				// and the change is stored and announced.
				if (value != null)
					value = (TableItem)value.Clone();
				if (OnPropertyChange(this, "Reference2", _reference2, value))
					return;
				if (value != null)
				{
					value.TableItemName = null;
					value.SetupReference(ReferenceType.Reference2, this, new TableItem.GetTableItemValue(SetItemDescription));
				}
				_reference2 = value;
				useCacheFor2 = false;
				OnAfterPropertyChange(this, "Reference2", _reference2, _reference2);
			}
		}

		#endregion
		#region Reference1
		private TableItem _reference1 = new TableItem(0);
		private bool useCacheFor1;
		[Editor(typeof(ReferenceListEditor), typeof(UITypeEditor))]
		[DisplayName("REFERENCE 1")]
		[Browsable(true)]
		[TypeConverter(typeof(PickUpListConverter))]
		[KDPropertyMapping("behaviour", "reference_1")]
		[Category("BEHAVIOUR")]
		[Description("1ST REFERENCE NEEDED BY THE OPEARTION.")]
		public TableItem Reference1
		{
			get
			{
				if (!useCacheFor1)
				{
					if (_reference1 == null)
						_reference1 = new TableItem(0);
					useCacheFor1 = true;
				}
				return _reference1;
			}
			set
			{
				if (value != null)
					value = (TableItem)value.Clone();
				// Unlike Reference2, a true result from OnPropertyChange cancels only when the new
				// ID is non-zero, so a reference with ID 0 is always applied.
				if (OnPropertyChange(this, "Reference1", _reference1, value) && value.ID != 0)
					return;
				value.TableItemName = null;
				value.SetupReference(ReferenceType.Reference1, this, new TableItem.GetTableItemValue(SetItemDescription));
				_reference1 = value;
				useCacheFor2 = false;
				OnAfterPropertyChange(this, "Reference1", _reference1, _reference1);
			}
		}

		#endregion
		#region OperationID
		/// <summary>
		/// Starts at -1 but is set once by the constructor and never changes afterwards.
		/// </summary>
		private readonly int _operationID = -1;
		[Browsable(false)]
		public int OperationID
		{
			get { return _operationID; }
		}

		#endregion
		#region ParentKeyId
		private string _parentKeyId;
		[Browsable(false)]
		public string ParentKeyID
		{
			get { return _parentKeyId; }
			set { _parentKeyId = value; }
		}
		#endregion
		#region Name
		public string Name
		{
			get
			{
				// Empty when the definitions fail to load or the ID is not among the supported
				// operations.
				LoadResult<ScaleOperation> l = ScaleOperation.LoadOperation();
				if (l.Success)
				{
					ScaleOperation operation = l.ReturnObject;
					OperationDetails opdesc = operation.OperationsSupported.FindOperation(_operationID);
					if (opdesc != null)
					{
						return LanguageManager.GetOperationText(opdesc.OperationName);
					}
				}
				return string.Empty;
			}
		}

		#endregion
		#region public methods

		public override string ToString()
		{
			// A positive ID gives "translated name (ID)", such as "Name (12)" for operation 12. It
			// falls back to "(12)" when the definition is missing. Zero and negative IDs show the
			// translated "NONE".
			if (_operationID > 0)
			{
				LoadResult<ScaleOperation> l = ScaleOperation.LoadOperation();
				if (l.Success)
				{
					ScaleOperation operation = l.ReturnObject;
					OperationDetails opdesc = operation.OperationsSupported.FindOperation(_operationID);
					if (opdesc != null)
					{
						return string.Format("{0} ({1})", LanguageManager.GetOperationText(opdesc.OperationName), _operationID);
					}
				}
				return string.Format("({0})", _operationID);
			}
			return LanguageManager.GetScreenText("NONE");
		}

		public string ToToolTipText()
		{
			// ID 0 or a missing reference gives "NONE"; a failed load or an unknown operation
			// falls through to "(ID)".
			if (OperationID == 0 || _reference1 == null || _reference2 == null)
			{
				return LanguageManager.GetScreenText("NONE");
			}
			LoadResult<ScaleOperation> l = ScaleOperation.LoadOperation();
			if (l.Success)
			{
				ScaleOperation operation = l.ReturnObject;
				OperationDetails opdesc = operation.OperationsSupported.FindOperation(_operationID);
				if (opdesc != null)
				{
					// For operation 300, Reference1's ID is looked up in the table named by
					// operation 301. That row's name, or Reference1's ID when no name is found,
					// becomes the department line. Reference2's ID is used as the PLU line. For
					// example, Reference1 5 and Reference2 12 with no matching row give
					// "DEPARTMENT: 5" and "PLU: 12" on two lines.
					if (_operationID == 300) //--for suggested
					{
						long refIDDept = _reference1.ID;
						long refIDPLU = _reference2.ID;
						OperationDetails opdesc301 = operation.OperationsSupported.FindOperation(301);
						TableItem pluItem = null;
						if (opdesc301 != null && !string.IsNullOrEmpty(opdesc301.Table))
						{
							Table table = Tables.GetTable(opdesc301.Table);
							if (table != null)
							{
								pluItem = table.LookUp(refIDDept.ToString(), StringComparison.OrdinalIgnoreCase);
							}
						}

						string textPLU = refIDPLU.ToString();

						string textPluItem = string.Empty;
						if (pluItem != null)
						{
							textPluItem = pluItem.TableItemName;
						}
						if (string.IsNullOrEmpty(textPluItem))
						{
							textPluItem = _reference1.ID.ToString();
						}

						return string.Format("{0}: {1}\n{2}: {3}", LanguageManager.GetScreenText("DEPARTMENT"), textPluItem, LanguageManager.GetScreenText("PLU"), textPLU);
					}
					// Other operations show "name: Reference1 ID" when Reference1 is required,
					// otherwise only the translated name.
					if (opdesc.IsReferenceRequired(ReferenceType.Reference1))
					{
						string text = _reference1.ID.ToString();
						return string.Format("{0}: {1}", LanguageManager.GetOperationText(opdesc.OperationName), text);
					}
					else
					{
						return LanguageManager.GetOperationText(opdesc.OperationName);
					}
				}
			}
			return string.Format("({0})", _operationID);
		}

		#endregion

		#region ICustomTypeDescriptor Members

		public AttributeCollection GetAttributes()
		{
			return TypeDescriptor.GetAttributes(this, true);
		}

		public string GetClassName()
		{
			return TypeDescriptor.GetClassName(this, true);
		}

		public string GetComponentName()
		{
			return TypeDescriptor.GetComponentName(this, true);
		}

		public TypeConverter GetConverter()
		{
			return TypeDescriptor.GetConverter(this, true);
		}

		public EventDescriptor GetDefaultEvent()
		{
			return TypeDescriptor.GetDefaultEvent(this, true);
		}

		public PropertyDescriptor GetDefaultProperty()
		{
			return TypeDescriptor.GetDefaultProperty(this, true);
		}

		public object GetEditor(Type editorBaseType)
		{
			return TypeDescriptor.GetEditor(this, editorBaseType, true);
		}

		public EventDescriptorCollection GetEvents(Attribute[] attributes)
		{
			return TypeDescriptor.GetEvents(this, attributes, true);
		}

		public EventDescriptorCollection GetEvents()
		{
			return TypeDescriptor.GetEvents(this, true);
		}

		/// <summary>
		/// The attribute filter is ignored, so the full wrapped set is always returned.
		/// </summary>
		public PropertyDescriptorCollection GetProperties(Attribute[] attributes)
		{
			return GetProperties();
		}

		public PropertyDescriptorCollection GetProperties()
		{
			// The collection is rebuilt on every call, wrapping each reflected descriptor in an
			// OperationDataPropertyDescriptor tied to this instance.
			if (_properties == null)
				_properties = new PropertyDescriptorCollection(null);

			PropertyDescriptorCollection props = TypeDescriptor.GetProperties(this, true);
			_properties = new PropertyDescriptorCollection(null);
			foreach (PropertyDescriptor prop in props)
			{
				_properties.Add(new OperationDataPropertyDescriptor(prop, this));
			}
			return _properties;
		}

		public object GetPropertyOwner(PropertyDescriptor pd)
		{
			return this;
		}

		#endregion

		#region OperationData constructor
		/// <summary>
		/// OperationData Constructor
		/// </summary>
		/// <param name="operationID">Id of operation</param>
		public OperationData(int operationID)
		{
			_operationID = operationID;
			_reference1 = new TableItem(0);
			_reference2 = new TableItem(0);
		}
		#endregion

		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				if (_reference1 != null)
					_reference1.Dispose();
				if (_reference2 != null)
					_reference2.Dispose();
			}
			base.Dispose(disposing);
		}

		internal void Invalidate()
		{
			if (_reference1 != null)
				_reference1.Invalidate();
			if (_reference2 != null)
				_reference2.Invalidate();
		}

		public static void SetItemDescription(TableItem item, ReferenceType refType, OperationData operation)
		{
			// Runs as the callback passed to SetupReference. It returns early on null input or a
			// failed definitions load, leaving the item untouched.
			if (item == null || operation == null)
				return;
			LoadResult<ScaleOperation> l = ScaleOperation.LoadOperation();
			if (!l.Success)
			{
				return;
			}
			ScaleOperation scalelangEntity = l.ReturnObject;
			OperationDetails opDescr = scalelangEntity.OperationsSupported.FindOperation(operation.OperationID);
			string tableItemName = string.Empty;
			// Items with a negative ID are not touched. Otherwise Valid is reset to false, and an
			// operation with no table name leaves it false. An unknown operation marks the item
			// valid with an empty name.
			if (item.ID > -1)
			{
				item.Valid = false;
				if (opDescr != null)
				{
					if (opDescr.Table.Length > 0)
					{
						Table table = Tables.GetTable(opDescr.Table);
						if (table != null)
						{
							// Both "plu" tables and operation 300 take this branch. Reference1 is
							// always valid there. Reference2 is valid only when Reference1 is at
							// least Min_range_1 and a row has Department equal to Reference1's ID
							// and ScalePluNumber equal to the item's ID. The loop does not stop
							// early, so the last matching row's Description wins.
							if (opDescr.Table.Equals("plu", StringComparison.CurrentCultureIgnoreCase) || opDescr.OperationID == 300)
							{
								if (refType == ReferenceType.Reference1)
								{
									item.Valid = true;
								}
								else
								{
									if (operation.Reference1.ID >= opDescr.Min_range_1)
									{
										//PLU here needs to be found by the dept and plu
										foreach (TableItem row in table)
										{
											if (row.Department == operation.Reference1.ID && row.ScalePluNumber == item.ID)
											{
												tableItemName = row.GetField("Description") ?? string.Empty;
												item.Valid = true;
											}
										}
									}
								}
							}
							else
							{
								// Other tables match on row ID alone; the first matching row
								// supplies the Value shown as the name.
								foreach (TableItem row in table)
								{
									if (row.ID == item.ID)
									{
										tableItemName = row.Value;
										item.Valid = true;
										break;
									}
								}
							}
						}
					}
				}
				else
				{
					item.Valid = true;
				}
				// An item with no match ends up with an empty name.
				item.TableItemName = tableItemName;
			}
		}

		/// <summary>
		/// The shared instance for ID 0, which the int conversion returns.
		/// </summary>
		public static readonly OperationData Empty = new OperationData(0);

		#region AreReferencesValid
		[Browsable(false)]
		public bool AreReferencesValid
		{
			get
			{
				bool result = true;
				switch (_operationID)
				{
					// SwitchMenu and ReturnMain skip the definitions entirely and are valid only
					// when Reference1 exists with an ID above 0.
					case OperationFormat.SwitchMenu://weight help reference but no required
						if (_reference1 != null && _reference1.ID > 0)
							return true;
						else
							return false;
					case OperationFormat.ReturnMain:
						if (_reference1 != null && _reference1.ID > 0)
							return true;
						else
							return false;
					default:
						// A failed load or an unknown operation counts as valid. Otherwise each
						// required reference must carry Valid = true, the flag that
						// SetItemDescription sets.
						LoadResult<ScaleOperation> lang = ScaleOperation.LoadOperation();
						if (!lang.Success)
							return true;
						ScaleOperation scalelangEntity = lang.ReturnObject;
						OperationDetails od = scalelangEntity.OperationsSupported.FindOperation(_operationID);
						if (od == null)
							return true;
						if (od.IsReferenceRequired(ReferenceType.Reference1))
						{
							result &= _reference1.Valid;
						}
						if (od.IsReferenceRequired(ReferenceType.Reference2))
						{
							result &= _reference2.Valid;
						}
						break;
				}
				return result;
			}
		}
		#endregion
	}
}
