/*
 * Turns one table definition and its rows into an ordered queue of scale instructions (write,
 * update, read, read-one, delete, delete-one), each later serialized with table-level metadata.
 * The second constructor picks the table action from the requested action, the table's short name,
 * its supported actions and the scale type. It then dispatches to one builder that fills
 * m_Instructions. SkipDataRow filters rows for every builder, and the shared HashSet cache lets
 * PLU rows seen earlier suppress matching PLUBAND rows. GetMetaData and AddActionId read the final
 * m_TableActionType when each instruction is written, so the action chosen during construction
 * also controls serialization.
 */
using log4net;
using GalleNix;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Linq.Expressions;

using Database;

namespace Driver_Adapter
{
	public class Table : ITable
	{
		#region Constants
		private const string STR_TABLE_ID = "TABLE_ID";
		private const string STR_TABLE_ACTION_ID = "ACTION_ID";
		private const string STR_TABLE_WRITE_ACTION = "WRITE";
		private const string STR_TABLE_UPDATE_ACTION = "UPDATE";
		private const string STR_TABLE_READ_ACTION = "READ";
		private const string STR_TABLE_READ_ONE_ACTION = "READONE";
		private const string STR_TABLE_DELETE_ACTION = "DELETE";
		private const string STR_TABLE_DELETE_ONE_ACTION = "DELETEONE";
		private const string STR_TABLE_READ_AND_DELETE_ACTION = "READANDDELETE";
		private const string STR_TABLE_RESIZE_ACTION = "RESIZE";

		/// <summary>
		/// Field name and value appended to the MEDIA table's read instruction by
		/// AddReadInstruction.
		/// </summary>
		private const string STR_READ_MEDIA_SHORT_NAME = "RM";
        private const string STR_READ_MEDIA_VALUE = "1";
		#endregion

		/// <summary>
		/// Nullable wherever it is stored. A null or unlisted value reaching AddActionId's inner
		/// switch throws, and the constructor's dispatch throws for anything but Read, ReadOne,
		/// Send and Update.
		/// </summary>
		public enum TableActionEnum { Send, Read, ReadOne, Delete, DeleteOne, Update, ReadAndDelete, Resize }
		#region Types

		/// <summary>
		/// Class structure used to used to get the columns from the PARNT.
		/// Used when doing read one's.
		/// </summary>
		private class FromFieldsType
		{
			/// <summary>
			/// Per-key-column snapshot built from MXColumn. Range holds inclusive bounds at [0] and
			/// [1]; Flags holds flag IDs as strings. The key loops use one or the other to
			/// enumerate every key value.
			/// </summary>
			public string ColumnName;
			public string ShortName;
			public decimal[] Range;
			public List<string> Flags;
			public FromFieldsType(string _ColumnName, string _ShortName, decimal[] _Range, BindingList<MXFlag> _Flags)
			{
				this.ColumnName = _ColumnName;
				this.ShortName = _ShortName;
				this.Range = _Range;
				// Flags stays null when the column has no flag list, and the builders test for
				// null to choose between range and flag enumeration.
				if (_Flags != null)
				{
					this.Flags = new List<string>();
					foreach (MXFlag flag in _Flags)
					{
						// Only the numeric ID of each flag is kept, converted to text, because
						// that is the value placed into key fields.
						this.Flags.Add((flag.ID).ToString());
					}
				}
			}
		}
		#endregion

		#region Statics
		/// <summary>
		/// Shared by all instances. Used for trace output of key fields, routed-read ranges and
		/// swallowed version lookups.
		/// </summary>
		private static readonly ILog m_Logger = LogManager.GetLogger(typeof(Table));
		#endregion

		#region Fields
        /// <summary>
        /// The single output of this class, filled only during construction and exposed live
        /// through the Instructions property.
        /// </summary>
        private readonly BindingList<Instruction> m_Instructions = new BindingList<Instruction>();
		private readonly string m_ShortName;
        private readonly MXTable m_Table;
		private readonly IQueryable<DataRow> m_Rows;
		/// <summary>
		/// A deferred LINQ query, not a list. Every Count(), ElementAt() or foreach re-runs it over
		/// Table.Columns and builds fresh FromFieldsType objects. Key order follows IndexID.
		/// </summary>
		private readonly IEnumerable<FromFieldsType> m_KeyFields;
		private readonly NetworkScale m_NetworkScale;
		/// <summary>
		/// The Send initializer matters: for LDG on networks other than XM/XT SERIES, the
		/// constructor assigns nothing, so the action stays Send.
		/// </summary>
		private TableActionEnum? m_TableActionType = TableActionEnum.Send;

		#endregion


		#region Constructor

		/// <summary>
		/// Constructor when dealing with Reads and Resizes
		/// </summary>
		public Table(string TableName, string ShortName, TableActionEnum? ActionType)
		{
			// This lightweight form sets only names and action. m_Table, m_Rows, m_KeyFields and
			// m_NetworkScale stay null and no instructions are queued, so it only suits callers
			// that need metadata or the name.
			this.TableName = TableName;
			m_ShortName = ShortName;
			m_TableActionType = ActionType;
		}

		public Table(NetworkScale networkScale, ScaleCommsParameters scaleCommsParameters, MXTable Table, IQueryable<DataRow> Rows, TableActionEnum? ActionType, HashSet<string> cache, bool bBlankMid = true)
		{
			// Key columns are those listed in the table's Index, ordered by IndexID. Position 0, 1
			// and 2 in this sequence become the first, second and third key in the nested loops
			// below.
			m_KeyFields = Table.Columns
						.Cast<MXColumn>()
						.Where(cols => Table.Index.Contains(cols.ColumnName))
						.OrderBy(cols => cols.IndexID)
						.Select(cols => new FromFieldsType(cols.ColumnName, cols.ShortName, cols.FirstRange, cols.Flags));

			m_Table = Table;

			m_Rows = Rows;
			TableName = Table.TableName;
			m_ShortName = Table.ShortName;
			this.m_NetworkScale = networkScale;

			foreach (FromFieldsType keyType in m_KeyFields)
			{
				m_Logger.TraceFormat("Table has key field (Name): {0} (Shortname): {1} (Range): {2}", keyType.ColumnName, keyType.ShortName, keyType.Range);
			}

			// Branches are tested in order and the first match wins. For example, SYS with Read
			// becomes ReadOne, and SYS with Send becomes Update. A Read on a table that lists
			// ReadOne but not Read becomes ReadOne.
			if ((m_ShortName.ToUpperInvariant() == "SYS") && (ActionType == TableActionEnum.Read))
			{
				m_TableActionType = TableActionEnum.ReadOne;
			}
			else if((ActionType == TableActionEnum.Read) && 
					(!Table.TableActions.Contains(new MXAction(0, "Read"), new ActionComparer())) &&
					(Table.TableActions.Contains(new MXAction(0, "ReadOne"), new ActionComparer())))
			{
				m_TableActionType = TableActionEnum.ReadOne;
			}
			else if ((m_ShortName.ToUpperInvariant() == "SYS") && (ActionType == TableActionEnum.Send))
			{
				m_TableActionType = TableActionEnum.Update;
			}
			else if ((m_ShortName.ToUpperInvariant() == "MACH") && (ActionType == TableActionEnum.Send))
			{
				m_TableActionType = TableActionEnum.Update;
			}
			else if ((m_ShortName.ToUpperInvariant() == "SS") && (ActionType == TableActionEnum.Send))
			{
				m_TableActionType = TableActionEnum.Update;
			}
			else if ((m_ShortName.ToUpperInvariant() == "PLUBAND") && (ActionType == TableActionEnum.Send))
			{
				m_TableActionType = TableActionEnum.Update;
			}
			else if ((m_ShortName.ToUpperInvariant() == "LDG") && (ActionType == TableActionEnum.Send))
			{
				// LDG is forced to Update only on XM or XT SERIES networks; elsewhere it keeps the
				// Send initializer.
				if (networkScale.NetworkType == "XM SERIES" || networkScale.NetworkType == "XT SERIES")
				{
					m_TableActionType = TableActionEnum.Update;
				}
			}
			else
			{
				m_TableActionType = ActionType;
			}

			// Runs after the name-based choice so the scale-type rule can still turn SS Read into
			// ReadOne.
			AdjustTableActionType(scaleCommsParameters);

			// Only these four actions build instructions here. Delete, DeleteOne, ReadAndDelete
			// and Resize reaching this switch throw.
			switch (m_TableActionType)
			{
				case TableActionEnum.Read:
					AddReadInstruction(scaleCommsParameters);
					break;
				case TableActionEnum.ReadOne:
					AddReadOneInstructions(scaleCommsParameters);
					break;
				case TableActionEnum.Send:
					AddSendInstructions(scaleCommsParameters, bBlankMid, cache);
					break;
				case TableActionEnum.Update:
					AddUpdateInstructions(scaleCommsParameters, bBlankMid, cache);
					break;
				default:
					throw new ApplicationException("Unhandled action type=" + m_TableActionType.ToString());
			}
		}
		#endregion

		/// <summary>
		/// Builds one DeleteOne keyed on every key column of Row. Called both for rows flagged
		/// deleted and for rows whose key changed. SkipDataRow is passed a null cache here, so PLU
		/// rows are not recorded and PLUBAND rows are not checked against the cache on this path.
		/// </summary>
		private void AddDeleteInstructionForRow(DataRow Row, ScaleCommsParameters scaleCommsParameters)
		{
            if (SkipDataRow(scaleCommsParameters, Row,null))
            {
                return;
            }
			if (m_KeyFields.Count() > 0)
			{
				Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
				foreach (FromFieldsType type in this.m_KeyFields)
				{
					// On these network types a keyboard key is not stored in the row. It comes
					// from the keyboard routing type (KTY 60 to 65) and must match the ID assigned
					// for that role in the machine record. If it does not match, the key field is
					// left out of the instruction, and an instruction with no key fields is not queued.
					if (m_ShortName == "DKYB" &&
					    (m_NetworkScale.NetworkType.ToUpperInvariant() == "XM SERIES" || m_NetworkScale.NetworkType.ToUpperInvariant() == "XT SERIES"))
					{
						int routingKeyboardId = Convert.ToInt32(Row[m_Table.GetColumnLongName("KID")]);
						int routingId = Convert.ToInt32(Row[m_Table.GetColumnLongName("KTY")]);

						// Each matching case adds one key field with a fixed slot number and moves
						// to the next key column. These numbers are the same ones
						// DeleteUnassignedKeyboards uses for each machine-record column, for
						// example KDIDPAY maps to 6. An unlisted routing type adds nothing.
						switch (routingId)
						{
							case (int)GalrorenCol.KeyboardTypeEnum.XMMain:
								if (Convert.ToInt32(m_NetworkScale.MachineRecord.GetColumn("KDIDP").Value) != routingKeyboardId)
                                {
                                    continue;
                                }

						        instruction.Fields.Add(new Field(type.ShortName, "1", Field.FieldTypeEnum.Normal, true));
						        continue;

						    case (int)GalrorenCol.KeyboardTypeEnum.XMMoreBar:
								if (Convert.ToInt32(m_NetworkScale.MachineRecord.GetColumn("KDIDF").Value) != routingKeyboardId) 
                                {
                                    continue;
                                }

						        instruction.Fields.Add(new Field(type.ShortName, "2", Field.FieldTypeEnum.Normal, true));
						        continue;

						    case (int)GalrorenCol.KeyboardTypeEnum.XMFixed:
								if (Convert.ToInt32(m_NetworkScale.MachineRecord.GetColumn("KDIDD").Value) != routingKeyboardId) 
                                {
                                    continue;
                                }

						        instruction.Fields.Add(new Field(type.ShortName, "4", Field.FieldTypeEnum.Normal, true));
						        continue;

						    case (int)GalrorenCol.KeyboardTypeEnum.XMPayment:
								if (Convert.ToInt32(m_NetworkScale.MachineRecord.GetColumn("KDIDPAY").Value) != routingKeyboardId)
                                {
                                    continue;
                                }

						        instruction.Fields.Add(new Field(type.ShortName, "6", Field.FieldTypeEnum.Normal, true));
						        continue;

						    case (int)GalrorenCol.KeyboardTypeEnum.XMUserFunctions:
								if (Convert.ToInt32(m_NetworkScale.MachineRecord.GetColumn("KDIDU").Value) != routingKeyboardId) 
                                {
                                    continue;
                                }
						        
								instruction.Fields.Add(new Field(type.ShortName, "3", Field.FieldTypeEnum.Normal, true));
						        continue;

						    case (int)GalrorenCol.KeyboardTypeEnum.XMOperators:
								if (Convert.ToInt32(m_NetworkScale.MachineRecord.GetColumn("KDIDO").Value) != routingKeyboardId)
                                {
                                    continue;
                                }

						        instruction.Fields.Add(new Field(type.ShortName, "5", Field.FieldTypeEnum.Normal, true));
						        continue;
							default:
								continue;
						}

					}
					else
					{
						DataRowVersion version;
						// For rows already stored, the key values before editing are used, so a
						// row whose key moved from 5 to 7 deletes record 5. Newly added rows have
						// no such version, so their default values are used.
						if (Row.RowState == DataRowState.Added)
						{
							version = DataRowVersion.Default;
						}
						else
						{
							version = DataRowVersion.Original;
						}

						instruction.Fields.Add(new Field(type.ShortName, Row[type.ColumnName, version].ToString(), Field.FieldTypeEnum.Normal, true));
					}
				}
				// Skipped rows have already returned above; this check drops DKYB rows whose
				// routing did not match the machine record.
				if (instruction.Fields.Count > 0)
				{
					m_Instructions.Add(instruction);
				}
			}
		}

		private void AddReadInstruction(ScaleCommsParameters scaleCommsParameters)
		{ 
			// Routed tables get one read per machine ID instead of a single table-wide read.
			if (DoesTableNeedRouting(scaleCommsParameters.ScaleType))
			{
				this.GenerateMachineRoutedReadInstructions(scaleCommsParameters, TableActionEnum.Read);
				return;
			}

			//Title Scale has a problem with reading from the link libraries when the read has no metadata. Hence adding the dummy fields.
			Instruction instruction = new Instruction(TableActionEnum.Read);
			instruction.Fields.Add(new Field("MX Dummy Field", "", Field.FieldTypeEnum.Normal, false));

			// Make sure the scale is spooled.
			if (m_ShortName == "MEDIA")
			{
			    instruction.Fields.Add(new Field(STR_READ_MEDIA_SHORT_NAME, STR_READ_MEDIA_VALUE, Field.FieldTypeEnum.Normal, false));
			}

            m_Instructions.Add(instruction);
        }
	    
		/// <summary>
		/// LUTAB reads are driven by flag IDs. Other tables expand key ranges into one ReadOne per
		/// key combination, or fall back to a single blank read when there are no key fields.
		/// </summary>
		private void AddReadOneInstructions(ScaleCommsParameters scaleCommsParameters)
		{
			switch (m_ShortName)
			{
				case "LUTAB":
				{
					AddReadOneInstructionsForLUTAB();
					return;
				}
			    default:
				{
					if (DoesTableNeedRouting(scaleCommsParameters.ScaleType))
					{
						this.GenerateMachineRoutedReadInstructions(scaleCommsParameters, TableActionEnum.ReadOne);
					}
					else if (m_KeyFields.Count() > 0)
					{
						// Without a range on the first key there is nothing to enumerate, so no
						// instructions are queued.
						if (m_KeyFields.ElementAt(0).Range == null)
						{
							return;
						}

						decimal[] first = m_KeyFields.ElementAt(0).Range; 
						// Bounds are inclusive. For one key with range [1,3], three instructions
						// with keys 1, 2 and 3 are queued. For two keys with ranges [1,2] and
						// [0,1], four are queued: 1/0, 1/1, 2/0, 2/1.
						for (long key1 = (long)first[0]; key1 <= first[1]; key1++)
						{
							Instruction instruction = new Instruction(TableActionEnum.ReadOne);
							instruction.Fields.Add(new Field(m_KeyFields.ElementAt(0).ShortName, key1.ToString(), Field.FieldTypeEnum.Normal, true));

							// With more than one key, this first instruction is replaced in the
							// inner loop and never queued. Only the full-depth combinations are
							// added.
							if (m_KeyFields.Count() == 1)
							{
								m_Instructions.Add(instruction);
							}
							else
							{
								decimal[] second = m_KeyFields.ElementAt(1).Range;
								// A missing second range skips this first-key value entirely, so
								// the whole result is empty.
								if (second == null)
								{
									continue;
								}
								for (long key2 = (long)second[0]; key2 <= second[1]; key2++)
								{									
									instruction = new Instruction(TableActionEnum.ReadOne);
									instruction.Fields.Add(new Field(m_KeyFields.ElementAt(0).ShortName, key1.ToString(), Field.FieldTypeEnum.Normal, true));
									instruction.Fields.Add(new Field(m_KeyFields.ElementAt(1).ShortName, key2.ToString(), Field.FieldTypeEnum.Normal, true));

									if (m_KeyFields.Count() == 2)
									{
										m_Instructions.Add(instruction);
									}
									else 
									{
										decimal[] third = m_KeyFields.ElementAt(2).Range;
										for (long key3 = (long)third[0]; key3 <= third[1]; key3++) 
										{									
											instruction = new Instruction(TableActionEnum.ReadOne);
											instruction.Fields.Add(new Field(m_KeyFields.ElementAt(0).ShortName, key1.ToString(), Field.FieldTypeEnum.Normal, true));
											instruction.Fields.Add(new Field(m_KeyFields.ElementAt(1).ShortName, key2.ToString(), Field.FieldTypeEnum.Normal, true));
											instruction.Fields.Add(new Field(m_KeyFields.ElementAt(2).ShortName, key3.ToString(), Field.FieldTypeEnum.Normal, true));

											if (m_KeyFields.Count() == 3)
											{
												m_Instructions.Add(instruction);
											}
										}
									}
								}
							}
						}
					}
					else
					{
						Instruction Blank;
						// Without scale type or phase the blank instruction is marked ReadOne,
						// otherwise Read. The table-level action still decides the ACTION_ID
						// written by AddActionId.
						if (string.IsNullOrEmpty(scaleCommsParameters.ScaleType) || string.IsNullOrEmpty(scaleCommsParameters.ScalePhase))
						{
							Blank = new Instruction(TableActionEnum.ReadOne);
						}
						else
						{
							Blank = new Instruction(TableActionEnum.Read);
						}

						Blank.Fields.Add(new Field("MX Dummy Field", "", Field.FieldTypeEnum.Normal, false));
						m_Instructions.Add(Blank);
					}
				}
				    break;
			}			
		}

		/// <summary>
		/// Queues one ReadOne per flag ID of the DWC key column, each paired with TRT fixed at 6.
		/// Nothing is queued if DWC is not a key or has no flags.
		/// </summary>
		private void AddReadOneInstructionsForLUTAB()
		{
			var _dwc = m_KeyFields.Where(x => x.ShortName == "DWC").FirstOrDefault();
			if (_dwc != null)
			{
				if (_dwc.Flags != null)
				{
					foreach (string flag in _dwc.Flags)
					{
						Instruction instruction = new Instruction(TableActionEnum.ReadOne);
						instruction.Fields.Add(new Field("TRT", 6.ToString(), Field.FieldTypeEnum.Normal, true));
						instruction.Fields.Add(new Field("DWC", flag, Field.FieldTypeEnum.Normal, true));
						m_Instructions.Add(instruction);
					}
				}
			}
		}

		private void AddSendInstructions(ScaleCommsParameters scaleCommsParameters, bool bBlankMid, HashSet<string> cache)
		{
			// MACH, SYS and SS get no send instructions here; the constructor normally routes
			// those short names to Update instead.
			if (m_ShortName != "MACH" && 
				m_ShortName != "SYS" &&
				m_ShortName != "SS")
			{
				// Clearing happens first so the delete instructions come ahead of the writes in
				// the queue.
				if (scaleCommsParameters.OverWriteScaleData || AlwaysClearTable(m_ShortName, scaleCommsParameters))
				{
					if (AllowTableDelete(m_ShortName, scaleCommsParameters))
					{
						// A whole-table Delete is preferred. Otherwise every possible key
						// combination is deleted one by one via AddDeleteOneInstructions.
						if (m_Table.TableActions.Contains(new MXAction(0,STR_TABLE_DELETE_ACTION), new ActionComparer()))
						{
							Instruction instruction = new Instruction(TableActionEnum.Delete);
							instruction.Fields.Add(new Field("MX Dummy Field", "", Field.FieldTypeEnum.Normal, false));
							this.m_Instructions.Add(instruction);
						}
						else if (m_Table.TableActions.Contains(new MXAction(0,STR_TABLE_DELETE_ONE_ACTION), new ActionComparer()))
						{
							AddDeleteOneInstructions();

							if (m_ShortName == "LFMT" && scaleCommsParameters.ScaleType.ToUpperInvariant() == "XS SERIES")
							{
								// At this point the queue holds only the DeleteOne instructions
								// just generated, so Fields[0] is the first key. Dropping IDs of
								// 100 and above mirrors SkipDataRow's LFMT rule for XS SERIES.
								var itemsToBeRemoved = m_Instructions.Where(i => int.Parse(i.Fields[0].Value) >= 100).ToArray();
								foreach (var item in itemsToBeRemoved)
								{
									m_Instructions.Remove(item);
								}
							}
						}
					}
				}

				// Generate the DeleteOne instructions
				if (m_Table.TableActions.Contains(new MXAction(0,STR_TABLE_DELETE_ONE_ACTION), new ActionComparer()))
				{
					// Rows flagged deleted in _CF become individual DeleteOne instructions, but
					// only if the table supports DeleteOne.
					var deletedRows = m_Rows
						        .Cast<DataRow>()
						        .Where(r => (Convert.ToInt32(r["_CF"]) == (int)ChangeFlags.Deleted));
					foreach (DataRow Row in deletedRows)
					{ 
						// Run with the cache here and again without it inside
						// AddDeleteInstructionForRow. For PLU rows this call records the row's key
						// in the cache.
						if (SkipDataRow(scaleCommsParameters, Row, cache))
						{
							continue;
						}

						this.AddDeleteInstructionForRow(Row, scaleCommsParameters);
					}
				}

				var keptRows = m_Rows
					.Cast<DataRow>()
					.Where(r => (Convert.ToInt32(r["_CF"]) != (int)ChangeFlags.Deleted));
				foreach (DataRow Row in keptRows)
				{
				    try
				    {
				        if (SkipDataRow(scaleCommsParameters, Row, cache))
				        {
				            continue;
				        }

                        // Only rows with pre-edit values can have a changed key. For these, a
                        // DeleteOne of the old key is queued before the write, so the scale does
                        // not keep a stale record under the old key.
                        if (Row.HasVersion(DataRowVersion.Original))
				        {
							// It was updated. See if it was an update of a key field and if so delete the row first.
							foreach (FromFieldsType Field in m_KeyFields)
				            {
				                // One changed key column is enough; break stops a second delete
				                // for the same row.
				                if (!Row[Field.ColumnName, DataRowVersion.Current].Equals(Row[Field.ColumnName, DataRowVersion.Original]) && m_ShortName != "MACH")
				                {
				                    AddDeleteInstructionForRow(Row, scaleCommsParameters);
                                    break;
				                }
				            }
				        }
				    }
				    catch (VersionNotFoundException e)
				    {
				        // A missing row version is logged and the row is still written below.
				        m_Logger.Debug(e);
				    }
				    // Every kept, non-skipped row gets a Send instruction, whether or not a delete
				    // was queued for it.
				    m_Instructions.Add(new Instruction(scaleCommsParameters, Row, TableActionEnum.Send, bBlankMid));
				}
			}
		}


        /// <summary>
        /// Enumerates every possible key value, not just existing rows. Ranges are inclusive and
        /// flags contribute their IDs. With one key, a range takes precedence over flags. With two
        /// keys, range×range, flags×range and range×flags are handled, and flags×flags queues
        /// nothing. With three keys, all must be ranges. More than three keys throws.
        /// </summary>
        private void AddDeleteOneInstructions()
		{
		    if (m_KeyFields.Count() == 0)
		    {
		        return;
		    }
      
		    if (m_KeyFields.Count() == 1)
		    {
		        FromFieldsType type = m_KeyFields.ElementAt(0);
		        if (type.Range != null)
		        {
		            for (int i = (int)type.Range[0]; i <= (int)type.Range[1]; i++)
		            {
		                Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
		                instruction.Fields.Add(new Field(type.ShortName, i.ToString(), Field.FieldTypeEnum.Normal, true));
		                m_Instructions.Add(instruction);
		            }
		        }
		        else if (type.Flags != null)
		        {
                    foreach (string flag in type.Flags)
		            {
                        Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
                        instruction.Fields.Add(new Field(type.ShortName, flag, Field.FieldTypeEnum.Normal, true));
                        m_Instructions.Add(instruction);
                    }
		        }
		    }
		    else if (m_KeyFields.Count() == 2)
		    {
		        FromFieldsType type1 = m_KeyFields.ElementAt(0);
		        FromFieldsType type2 = m_KeyFields.ElementAt(1);
		        if ((type1.Range != null) && (type2.Range != null))
		        {
		            // For ranges [1,2] and [1,3] this queues six instructions: 1/1, 1/2, 1/3, 2/1,
		            // 2/2, 2/3.
		            for (int i = (int)type1.Range[0]; i <= (int)type1.Range[1]; i++)
		            {
		                for (int j = (int)type2.Range[0]; j <= (int)type2.Range[1]; j++)
		                {
		                    Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
		                    instruction.Fields.Add(new Field(type1.ShortName, i.ToString(), Field.FieldTypeEnum.Normal, true));
		                    instruction.Fields.Add(new Field(type2.ShortName, j.ToString(), Field.FieldTypeEnum.Normal, true));
		                    m_Instructions.Add(instruction);
		                }
		            }
		        }
		        else if ((type1.Flags != null) && (type2.Range != null))
		        {
                    foreach (string flag in type1.Flags)
					{
						for (int j = (int)type2.Range[0]; j <= (int)type2.Range[1]; j++)
						{
							Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
							instruction.Fields.Add(new Field(type1.ShortName, flag, Field.FieldTypeEnum.Normal, true));
							instruction.Fields.Add(new Field(type2.ShortName, j.ToString(), Field.FieldTypeEnum.Normal, true));
							m_Instructions.Add(instruction);
						}
					}
				}
				else if ((type1.Range != null) && (type2.Flags != null))
				{
					for (int i = (int)type1.Range[0]; i <= (int)type1.Range[1]; i++)
					{
						foreach (string flag in type2.Flags)
						{
							Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
							instruction.Fields.Add(new Field(type1.ShortName, i.ToString(), Field.FieldTypeEnum.Normal, true));
							instruction.Fields.Add(new Field(type2.ShortName, flag, Field.FieldTypeEnum.Normal, true));
							m_Instructions.Add(instruction);
						}
					}
				}
            }
            else if (m_KeyFields.Count() == 3)
            {
                FromFieldsType type1 = m_KeyFields.ElementAt(0);
                FromFieldsType type2 = m_KeyFields.ElementAt(1);
                FromFieldsType type3 = m_KeyFields.ElementAt(2);
                if ((type1.Range != null) && (type2.Range != null) && (type3.Range != null))
                {
                    for (int i = (int)type1.Range[0]; i <= (int)type1.Range[1]; i++)
                    {
                        for (int j = (int)type2.Range[0]; j <= (int)type2.Range[1]; j++)
                        {
                            for (int k = (int)type3.Range[0]; k <= (int)type3.Range[1]; k++)
                            {
                                Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
                                instruction.Fields.Add(new Field(type1.ShortName, i.ToString(), Field.FieldTypeEnum.Normal, true));
                                instruction.Fields.Add(new Field(type2.ShortName, j.ToString(), Field.FieldTypeEnum.Normal, true));
                                instruction.Fields.Add(new Field(type3.ShortName, k.ToString(), Field.FieldTypeEnum.Normal, true));
                                m_Instructions.Add(instruction);
                            }
                        }
                    }
                }
            }
            else
            {
                throw new ApplicationException("Too many key fields");
            }
		}

		/// <summary>
		/// One instruction per row: rows flagged deleted get a DeleteOne, and rows kept after
		/// SkipDataRow get an Update.
		/// </summary>
		private void AddUpdateInstructions(ScaleCommsParameters scaleCommsParameters, bool bBlankMid, HashSet<string> cache)
		{
			foreach (DataRow row in m_Rows)
			{
				// Values of a DataRow in Deleted state cannot be read, so these rows are passed
				// over before _CF is accessed.
				if (row.RowState == DataRowState.Deleted) // It has been deleted.
				{
					continue;
				}

				if (Convert.ToInt32(row["_CF"]) == (int)ChangeFlags.Deleted) // Its marked for deletion
				{
					// Unlike the send path, this does not check whether the table lists a
					// DeleteOne action.
					AddDeleteInstructionForRow(row, scaleCommsParameters);
				}
				else if (!SkipDataRow(scaleCommsParameters, row, cache))
				{
					m_TableActionType = TableActionEnum.Update;

					m_Instructions.Add(new Instruction(scaleCommsParameters, row, TableActionEnum.Update, bBlankMid));

					if (m_ShortName == "MACH")
					{
						if (m_NetworkScale.NetworkType.ToUpperInvariant() == "XM SERIES" || m_NetworkScale.NetworkType.ToUpperInvariant() == "XT SERIES")
						{
							// Runs once per machine row written, after that row's Update is
							// queued.
							DeleteUnassignedKeyboards(row);
						}
					}
				}
			}
		}

		#region DeleteUnassignedKeyboards
		/// <summary>
		/// Checks the six keyboard-design columns of the machine row. Each is paired with the same
		/// slot number used for the DKYB delete keys.
		/// </summary>
		private void DeleteUnassignedKeyboards(DataRow Row)
		{
			Table DKYBTable = new Table("Keyboard", "DKYB", TableActionEnum.Send);

			List<Instruction> keyboardDeleteInstructions = new List<Instruction>();
			DeleteUnassignedKeyboards(Row, keyboardDeleteInstructions, "KDIDP", "1");
			DeleteUnassignedKeyboards(Row, keyboardDeleteInstructions, "KDIDF", "2");
			DeleteUnassignedKeyboards(Row, keyboardDeleteInstructions, "KDIDU", "3");
			DeleteUnassignedKeyboards(Row, keyboardDeleteInstructions, "KDIDD", "4");
			DeleteUnassignedKeyboards(Row, keyboardDeleteInstructions, "KDIDO", "5");
			DeleteUnassignedKeyboards(Row, keyboardDeleteInstructions, "KDIDPAY", "6");
		}

		private void DeleteUnassignedKeyboards(DataRow Row, List<Instruction> instructions, string KeyboardDesignName, string DefaultValue)
		{
			MXColumn column = m_Table.GetColumn(KeyboardDesignName);
			// A design column that exists and holds 0 means no keyboard is assigned to that slot.
			// That yields a DeleteOne with KID set to the slot number in the caller's list.
			if (column != null && Convert.ToInt32(Row[m_Table.GetColumnLongName(KeyboardDesignName)]) == 0)
			{
				Instruction instruction = new Instruction(TableActionEnum.DeleteOne);
				instruction.Fields.Add(new Field("KID", DefaultValue, Field.FieldTypeEnum.Normal, true));
				instructions.Add(instruction);
			}
		}
		#endregion

		#region SkipRows
		/// <summary>
		/// Only DKYB is routed, and only when the scale type is not XM SERIES. The comparison
		/// ignores case.
		/// </summary>
		private bool DoesTableNeedRouting(string scaleType)
		{
			bool result = false;
			switch (m_ShortName)
			{
				case "DKYB":
					if (scaleType.ToUpperInvariant() != "XM SERIES")
					{
						result = true;
					}
					break;
				default:
					result = false;
					break;
			}

			return result;
		}
		#endregion

		#region Reads
		private void GenerateMachineRoutedReadInstructions(ScaleCommsParameters scaleCommsParameters, TableActionEnum tableAction)
		{
			int start = 0;
			int end = 0;

			// A stand-alone scale is read for machine IDs 1 to 31 inclusive, giving 31
			// instructions. Any other usage gives one instruction for machine ID 0.
			switch (scaleCommsParameters.ScaleUsage)
			{
			    case NetworkScale.ScaleUsageEnum.StandAlone:
						start = 1;
						end = 31;
				    break;
				default:
						start = 0;
						end = 0;
				    break;
			}

			m_Logger.DebugFormat("Generating READ instruction for MID range {0}-{1}", start, end);
							
			for (int i = start; i <= end; i++)
			{
				Instruction machineNumber = new Instruction(tableAction);
				machineNumber.Fields.Add(new Field("MID", i.ToString(), Field.FieldTypeEnum.Normal, true));
				m_Instructions.Add(machineNumber);
			}
		}
		#endregion

		/// <summary>
		/// Write Instruction to memory stream. 
		/// </summary>
		/// <param name="scaleCommsParameters">parameters of the scale the instruction is for.</param>
		/// <param name="Instruction">Instruction to add</param>
		/// <param name="stream">stream to add the instruction to</param>
		/// <param name="tempBuffer">temporary buffer used while writing.</param>
		public ulong writeToMxApiStream(ScaleCommsParameters scaleCommsParameters, Instruction Instruction, Stream stream, MemoryStream tempBuffer)
		{          
			// Metadata is rebuilt per instruction because the ACTION_ID depends on that
			// instruction's own action.
			return Instruction.writeToMxApiStream(GetMetaData(scaleCommsParameters, Instruction.Action), stream, tempBuffer);
		}

		/// <summary>
		/// Builds the header fields that precede an instruction's data. It starts with table ID and
		/// action. Connection settings are added unless the export is for MXi.
		/// </summary>
		public List<Field> GetMetaData(ScaleCommsParameters scaleCommsParameters, TableActionEnum? Action)
		{
			List<Field> Meta = new List<Field>();

			// PLUBAND rows are addressed to the scale's PLU table.
			if (m_ShortName != "PLUBAND")
			{
				Meta.Add(new Field(STR_TABLE_ID, m_ShortName));
			}
			else
			{
				Meta.Add(new Field(STR_TABLE_ID, "PLU"));
			}

			AddActionId(Action, Meta);
			
			if (!scaleCommsParameters.ExportingForMXi)
			{
				Meta.Add(new Field("scale_Address", scaleCommsParameters.ScaleAddress));
				Meta.Add(new Field("service_port", scaleCommsParameters.ServicePort.ToString()));
				Meta.Add(new Field("transaction_port", scaleCommsParameters.TransactionPort.ToString()));
				Meta.Add(new Field("scale_type", scaleCommsParameters.ScaleType));
				Meta.Add(new Field("scale_phase", scaleCommsParameters.MXAPIFormattedPhase));
				Meta.Add(new Field("logging", scaleCommsParameters.LoggingLevel));
				Meta.Add(new Field("debug", scaleCommsParameters.Debug ? "ON" : "OFF"));

				// Skipped for LICENSE and when no scale type is set.
				if (m_ShortName != "LICENSE" &&
					scaleCommsParameters.ScaleType != "")
				{
					// Needed for the link libraries to connect. If using connect then this is done by setUpConnection and affects
					// all instructions, but if running instructions we need to do it on an Instruction by instruction basis.
					Meta.Add(new Field("AUTOPHASE", "NO"));
				}

				// Tests TableName rather than the short name used just above.
				if (TableName == "LICENSE")
				{
					Meta.Add(new Field("appid", "YOUR_APP_ID" + GlobalLicenseDetails.FeatureCode, Field.FieldTypeEnum.Normal, false, true));
				}
			}

			return Meta;
		}

		/// <summary>
		/// The instruction's own action decides only for Delete and DeleteOne. Otherwise the
		/// table-level action is used. For example, a Send table's key-change DeleteOne gets
		/// DELETEONE while its other rows get WRITE.
		/// </summary>
		private void AddActionId(TableActionEnum? Action, List<Field> Meta)
		{
			string actionValue = "";
			switch (Action)
			{
				case TableActionEnum.Delete:
					actionValue = STR_TABLE_DELETE_ACTION;
					break;
				case TableActionEnum.DeleteOne:
					actionValue = STR_TABLE_DELETE_ONE_ACTION;
					break;
				default:
					// A null table action falls to default and throws.
					switch (m_TableActionType)
					{
						case TableActionEnum.Send:
							actionValue = STR_TABLE_WRITE_ACTION;
							break;
						case TableActionEnum.Read:
							actionValue = STR_TABLE_READ_ACTION;
							break;
						case TableActionEnum.ReadOne:
							actionValue = STR_TABLE_READ_ONE_ACTION;
							break;
						case TableActionEnum.Delete:
							actionValue = STR_TABLE_DELETE_ACTION;
							break;
						case TableActionEnum.Update:
							actionValue = STR_TABLE_UPDATE_ACTION;
							break;
						case TableActionEnum.ReadAndDelete:
							actionValue = STR_TABLE_READ_AND_DELETE_ACTION;
							break;
						case TableActionEnum.Resize:
							actionValue = STR_TABLE_RESIZE_ACTION;
							break;
						default:
							throw new System.Exception("Unhandled action type = " + Convert.ToString(m_TableActionType));
					}
					break;
			}

			Meta.Add(new Field(STR_TABLE_ACTION_ID, actionValue));
		}

		#region Helper Methods
		/// <summary>
		/// On a full send, six tables are always cleared before writing. On a changed-data-only
		/// send, four of them are cleared only if at least one row is not flagged deleted. PLUEDIT
		/// and MENULNK are not cleared then.
		/// </summary>
		private bool AlwaysClearTable(string shortName, ScaleCommsParameters scaleCommsParameters)
		{
			bool result = false;
			if (scaleCommsParameters.ChangedDataOnly == false)
			{ 
				switch (shortName)
				{
					case "PLUEDIT":
					case "MENULNK":
					case "ADVINPL":
					case "MMI":
					case "CONTINPLU":
					case "BLU":
						result = true;
						break;
					default:
						result = false;
						break;
				}
			}
			else
			{
				switch (shortName)
				{
					case "ADVINPL":
					case "MMI":
					case "CONTINPLU":
					case "BLU":
						var items = m_Rows
							.Cast<DataRow>()
							.Where(r => (Convert.ToInt32(r["_CF"]) != (int)ChangeFlags.Deleted));
						if (items.Count() > 0)
						{
							result = true;
						}
						break;

					default:
						result = false;
						break;
				}
			}

			return result;
		}

		/// <summary>
		/// Only TRACE on a full send refuses a clear; every other case permits it.
		/// </summary>
		private static bool AllowTableDelete(string shortName, ScaleCommsParameters scaleCommsParameters)
		{
			if (scaleCommsParameters.ChangedDataOnly == false)
			{
				switch (shortName)
				{
					case "TRACE": // TRACE does not have keys so a delete will blitz the whole table.
						return false;

					default:
						return true;
				}
            }
            return true;
        }

		private void AdjustTableActionType(ScaleCommsParameters scaleCommsParameters)
		{
			// Comparison ignores case, and ScaleType must be non-null here.
			if (scaleCommsParameters.ScaleType.ToUpperInvariant() == "M SERIES")
			{
				switch (m_Table.ShortName)
				{
					case "SS":
						if (m_TableActionType == TableActionEnum.Read)
						{
							m_TableActionType = TableActionEnum.ReadOne;
						}
						break;
				}
			}
		}

		/// <summary>
		/// Returns true when a row must not be sent to this scale. For PLU, it never skips but
		/// records the row's key in cache. Unlisted short names never skip.
		/// </summary>
		private bool SkipDataRow(ScaleCommsParameters scaleCommsParameters, DataRow Row, HashSet<string> cache)
		{
			bool result = false;
			switch (m_ShortName)
			{
				case "MACH":
				case "SYS":
					// Machine and system rows belong to one network, so rows for other networks
					// are skipped.
					if (Convert.ToInt32(Row["_NETID"]) != scaleCommsParameters.NetworkID)
					{
						result = true;
					}
					break;
				case "PLU":
				    {
				        if (cache != null)
				        {
                            MXTable t = Row.Table as MXTable;
                            string didColumnName = t.GetColumnLongName("DID");
                            string pluColumnName = t.GetColumnLongName("PLU");

                            // Key is short name, DID and PLU joined by colons, for example DID 2
                            // and PLU 150 give PLU:2:150 when the row's table short name is PLU.
                            string key = string.Format("{0}:{1}:{2}", (Row.Table as MXTable).ShortName, Row[didColumnName], Row[pluColumnName]);
                            cache.Add(key);
				        }
				    }
				    break;
				case "PLUBAND":
                    // PLUBAND rows are skipped when deleted, when they belong to another band, or
                    // when the same DID and PLU pair was already recorded by a PLU table. The
                    // cache check only works if PLU rows were run through this method earlier with
                    // the same set.
                    if (Convert.ToInt32(Row["_CF"]) != (int)ChangeFlags.Deleted && Convert.ToInt32(Row["Band ID"]) != scaleCommsParameters.BandID)
					{
						result = true;
					}
				    else if (Convert.ToInt32(Row["_CF"]) == (int)ChangeFlags.Deleted)
				    {
				        result = true;
				    }
				    else if (cache != null)
				    {
                        MXTable t = Row.Table as MXTable;
                        string didColumnName = t.GetColumnLongName("DID");
                        string pluColumnName = t.GetColumnLongName("PLU");

                        string key = string.Format("{0}:{1}:{2}", "PLU", Row[didColumnName], Row[pluColumnName]);
                        if (cache.Contains(key))
                        {
                            result = true;
                        }
				    }
					break;
				case "LPC":
				case "PLUDATES":
					// Skipped only when both the network ID and the machine ID differ. A row
					// matching either one is kept.
					if (Convert.ToInt32(Row["_NETID"]) != scaleCommsParameters.NetworkID &&
					    Convert.ToInt32(Row[m_Table.GetColumnLongName("MID")]) != scaleCommsParameters.InternalMachineID) // Because LPC has an extra _NETID and MID 
					{
						result = true;
					}
					break;
				case "BLU":
					if (Convert.ToInt32(Row["_CF"]) == (int)ChangeFlags.Deleted)
					{
						result = true;
					}
					break;
				case "MM":
                    // Rows stay when they are for all bands or for this scale's band.
                    if (Convert.ToInt32(Row["Band ID"]) != GalrorenCol.ALL_BANDS_ID &&
							Convert.ToInt32(Row["Band ID"]) != scaleCommsParameters.BandID)
					{
						result = true;
					}
					break;
				case "LFMT":
					int printformatid = Convert.ToInt32(Row["Print Format ID"]);
					// Print formats 100 and above are held back from XS SERIES scales. This
					// matches the LFMT trimming of clear instructions in AddSendInstructions.
					if (printformatid >= 100 && scaleCommsParameters.ScaleType == "XS SERIES")
					{
						result = true;
					}
					break;
			}
			return result;
		}

		#endregion

		// External interface
		#region ITable
		public BindingList<Instruction> Instructions
		{
			get
			{
				// Returns the live list, so changes made through it alter what this table will
				// send.
				return m_Instructions;
			}
		}

		public string TableName
		{
			get;
			set;
		}

		public string ShortName
		{
			get
			{
				return m_ShortName;
			}
		}

		public TableActionEnum? TableAction
		{
			get
			{
				// Reflects any changes made during construction, such as Send becoming Update or
				// Read becoming ReadOne. It may be null if null was passed in.
				return m_TableActionType;
			}
		}
		#endregion
	}
}
