/*
 * Converts one database row into an ordered list of named fields for a scale, shaped by the target
 * scale type and software phase, and writes that list to a length-prefixed stream. The row
 * constructor walks the writable columns, sends each through a column-specific rule or
 * DefaultAddFieldBehaviour, then appends band prices for PLU rows and finally adjusts PLU
 * timed-promotion fields on M series scales. Key is built lazily from the fields flagged as key
 * and cached in m_Key, which is serialized along with the fields, the action and the status.
 * Writing needs a writable, seekable stream: metadata fields go out with a count, then the
 * payload, whose length is written as a placeholder and patched once the fields are written.
 */
using System;
using System.IO;
using System.Runtime.Serialization;
using System.Text;
using System.Xml.Linq;
using Database;
using Database_Editor;
using static Driver_Adapter.Driver;
using log4net;
using GalleNix;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;

namespace Driver_Adapter
{
	/// <summary>
	/// Custom ISerializable: the serialization constructor and GetObjectData must use the same four
	/// entry names ("m_Fields", "m_Key", "m_Action", "Status"), or a round trip fails.
	/// </summary>
	[Serializable]
	public class Instruction : ISerializable, IInstruction
	{
		/// <summary>
		/// Fields are written to the stream in the order they are added here, so the order of the
		/// constructor's steps is the wire order.
		/// </summary>
		private readonly BindingList<Field> m_Fields = new BindingList<Field>();

		private readonly Table.TableActionEnum m_Action;

		/// <summary>
		/// Cache for Key; it stays null until Key is first read, unless a value was restored by
		/// deserialization.
		/// </summary>
		private string m_Key;

		public CommunicationsStatusEnum Status { get; set; }

		public BindingList<Field> Fields
		{
			get { return m_Fields; }
		}

		public string Key
		{
			get
			{
				// The key is rebuilt only while the cache is null or empty, so once a non-empty
				// key has been computed, fields added later do not change it.
				if (string.IsNullOrEmpty(m_Key))
				{
					// Takes the values of fields whose Key flag is set, in list order; for key
					// values "12" and "345" the loop builds "12,345," and the Trim gives "12,345".
					IEnumerable<string> keyValues = m_Fields.Where(k => k.Key).Select(k => k.Value);

					foreach (string value in keyValues)
					{
						m_Key += value + ",";
					}

					// Trim(',') strips commas from both ends of the joined text, so it also drops
					// a comma that begins the first key value or ends the last one.
					if (m_Key != null) m_Key = m_Key.Trim(',');
				}

				// With no key fields the result is "", and since the cache stays empty the next
				// read scans the fields again.
				if (m_Key == null) m_Key = "";

				return m_Key;
			}
		}

		public Table.TableActionEnum Action
		{
			get { return m_Action; }

		}

		private static readonly ILog m_Logger =
			LogManager.GetLogger(typeof(Instruction));

		/// <summary>
		/// Status is set to Pending first and then overwritten with the stored value; m_Fields is
		/// assigned here, which a readonly field allows inside a constructor.
		/// </summary>
		public Instruction(SerializationInfo info, StreamingContext context)
		{
			Status = CommunicationsStatusEnum.Pending;

			m_Fields = (BindingList<Field>)info.GetValue("m_Fields", typeof(BindingList<Field>));
			m_Key = (string)info.GetValue("m_Key", typeof(string));
			m_Action = (Table.TableActionEnum)info.GetValue("m_Action", typeof(Table.TableActionEnum));

			Status = (CommunicationsStatusEnum)(info.GetValue("Status", typeof(CommunicationsStatusEnum)));
		}

		/// <summary>
		/// Creates an instruction with no fields; callers fill it through the Fields list.
		/// </summary>
		public Instruction(Table.TableActionEnum Action)
		{
			Status = CommunicationsStatusEnum.Pending;

			m_Action = Action;
		}

		
		/// <summary>
		/// Row.Table must be an MXTable whose columns are all MXColumn, or the casts throw.
		/// bBlankMid matters only for the MID column of the MACH table on scale types outside the
		/// four listed in that case.
		/// </summary>
		public Instruction(ScaleCommsParameters scaleCommsParameters, DataRow Row, Table.TableActionEnum Action, bool bBlankMid)
		{
			Status = CommunicationsStatusEnum.Pending;

			m_Action = Action;

			MXTable Table = (MXTable)Row.Table;
			
			foreach (MXColumn column in Row.Table.Columns)
			{
				// A column is sent if it is not read-only, or if it is read-only but marked
				// IsWritable.
				if (!Row.Table.Columns[column.ColumnName].ReadOnly || column.IsWritable)
				{
                    // Internal-only columns skip every special case and are flagged, so
                    // writeToMxApiStream leaves them out of both the count and the output.
                    if (column.InternalUseOnly)
                    {
                        DefaultAddFieldBehaviour(scaleCommsParameters, column, Row, true);
                    }
                    else
                    {
                        switch (column.ShortName)
                        {
                            #region *** Column Specific Behaviour ***
                            // PB is never taken from the row, because the PT case below adds its
                            // own PB field; copying PB here as well would send it twice.
                            case "PB":
                                {
                                    continue;
                                }
                            case "CB":
                                {
                                    continue;
                                }
                            // KID is dropped only for the DKYB table; every other table sends it
                            // the default way.
                            case "KID":
                                {
                                    if (Table.ShortName == "DKYB")
                                    {
                                        continue;
                                    }
                                    else
                                    {
                                        DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                    }
                                    break;
                                }
                            // Each keyboard design column passes a fixed value, used only for MACH
                            // rows on XM or XT series scales (see AddKeyboardDesignId).
                            case "KDIDP":
                                {
                                    AddKeyboardDesignId(scaleCommsParameters, Row, Table, column, "1");
                                    break;
                                }
                            case "KDIDF":
                                {
                                    AddKeyboardDesignId(scaleCommsParameters, Row, Table, column, "2");
                                    break;
                                }
                            case "KDIDD":
                                {
                                    AddKeyboardDesignId(scaleCommsParameters, Row, Table, column, "4");
                                    break;
                                }
                            case "KDIDO":
                                {
                                    AddKeyboardDesignId(scaleCommsParameters, Row, Table, column, "5");
                                    break;
                                }
                            case "KDIDPAY":
                                {
                                    AddKeyboardDesignId(scaleCommsParameters, Row, Table, column, "6");
                                    break;
                                }
                            case "KDIDTK":
                                {
                                    AddKeyboardDesignId(scaleCommsParameters, Row, Table, column, "7");
                                    break;
                                }
                            case "EAN":
                                {
                                    // FormatEAN adds its field as its last step, so an exception
                                    // thrown inside it leaves no EAN field behind and the fallback
                                    // adds exactly one.
                                    try
                                    {
                                        FormatEAN(scaleCommsParameters, Row, Table, column);
                                    }
                                    catch (Exception exception)
                                    {
                                        m_Logger.Error("error while formatting EAN - using default behaviour instead", exception);
                                        DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                    }
                                    break;
                                }
                            case "BFD":
                                {
                                    string barcode = Row[column].ToString();
                                    // The phase has its dots removed before parsing, e.g. "3.05"
                                    // gives 305, which is below 3100 and so triggers the
                                    // conversion. A phase that holds anything other than digits
                                    // and dots makes int.Parse throw, and nothing here catches it.
                                    if (scaleCommsParameters.ScaleType.ToUpperInvariant() == "XM SERIES" && int.Parse(scaleCommsParameters.ScalePhase.Replace(".", "")) < 3100)
                                    {
                                        m_Logger.Debug("Converting barcode to new substitution code scheme");
                                        string conversionStatus = "";
                                        // DownConvert gets the barcode and a status string by ref;
                                        // the status is only logged, so the converted value is
                                        // used whatever the status is.
                                        barcode = NativeMethods.DownConvert(barcode, ref conversionStatus);
                                        m_Logger.Trace("Original barcode  = " + Row[column].ToString());
                                        m_Logger.Trace("Converted barcode = " + barcode);
                                        m_Logger.Trace("Status  \t\t  = " + conversionStatus);
                                    }
                                    // The barcode goes out as a Normal field with no index flag
                                    // and no store substitutions, unlike the default path.
                                    m_Fields.Add(new Field(column.ShortName, barcode, Field.FieldTypeEnum.Normal));
                                    break;
                                }
                            case "MID":
                                {
                                    // For MACH on IM, M, XS and XSM series, the MID field takes
                                    // its value from the MIDS column, keeping MID's own index
                                    // flag. Other scale types get an empty MID when bBlankMid is
                                    // set, or the row value otherwise.
                                    if (Table.ShortName == "MACH")
                                    {
                                        switch (scaleCommsParameters.ScaleType.ToUpperInvariant())
                                        {
                                            case "IM SERIES":
                                            case "M SERIES":
                                            case "XS SERIES":
                                            case "XSM SERIES":
                                                bool indexed = Table.Index.Contains(column.ColumnName);
                                                m_Fields.Add(new Field(column.ShortName, Row[Table.GetColumnLongName("MIDS")].ToString(),
                                                    Field.FieldTypeEnum.Normal, indexed));
                                                break;

                                            default:
                                                if (bBlankMid)
                                                {
													m_Fields.Add(new Field(column.ShortName, "", Field.FieldTypeEnum.Normal));
                                                }
                                                else
                                                {
                                                    DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                                }
                                                break;
                                        }
                                    }
                                    else
                                    {
                                        DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                    }
                                    break;
                                }
                            case "CLOB":
                            case "CLOBFILE":
                                {
                                    // MENUSEC and PLUEDIT send the column value as it is. For
                                    // other tables the value is a file name relative to
                                    // DesignLocation, and the XML in that file is sent instead.
                                    switch (Table.ShortName)
                                    {
                                        case "MENUSEC":
                                        case "PLUEDIT":
                                            {
                                                DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                            }
                                            break;

                                        default:
                                            {
                                                string FilePath = Row[column].ToString();
                                                // An empty file name or a file that does not exist
                                                // skips the column silently: no field is added and
                                                // nothing is logged.
                                                if (FilePath == "")
                                                {
                                                    continue;
                                                }

                                                FilePath = Path.Combine(Table.DesignLocation, FilePath);
                                                if (!(File.Exists(FilePath)))
                                                {
                                                    continue;
                                                }

                                                XDocument Design = XDocument.Load(FilePath);

                                                if (Table.ShortName == "DKYB")
                                                {
                                                    // Keyboard designs are trimmed for every scale type;
                                                    // XM and XT series also get their menu id rewritten,
                                                    // and the message type fix applies only when the
                                                    // formatted phase is at least 5040000.
                                                    TrimKeyboardDesignForCommunications(ref Design);

                                                    if (scaleCommsParameters.ScaleType.ToUpperInvariant() == "XM SERIES" || scaleCommsParameters.ScaleType.ToUpperInvariant() == "XT SERIES")
                                                    {
                                                        ConvertDesignIdToXtraKeyboardId(Table, ref Design);
                                                        if (Convert.ToInt32(scaleCommsParameters.MXAPIFormattedPhase) >= 5040000)
                                                        {
                                                            FixMessageTypeId(ref Design);
                                                        }
                                                    }
                                                }

                                                // The field is always named "CLOB", whichever of the
                                                // two columns it came from, and store substitutions
                                                // run over the whole XML text.
                                                m_Fields.Add(new Field("CLOB", PerformStoreSubstitutions(scaleCommsParameters, Design.ToString()), Field.FieldTypeEnum.CLOB));
                                            }
                                            break;
                                    }
                                    break;
                                }
                            case "ORID":
                            case "ORIDH":
                            case "ORIDF":
                            case "ORIDO":
                                {
                                    // On the four listed series the ORID prefix is renamed, e.g.
                                    // ORIDH becomes SLH and ORID becomes SL; the value is sent
                                    // raw, without conversion or substitution.
                                    switch (scaleCommsParameters.ScaleType.ToUpperInvariant())
                                    {
                                        case "IM SERIES":
                                        case "M SERIES":
                                        case "XS SERIES":
                                        case "XSM SERIES":
                                            m_Fields.Add(new Field(column.ShortName.Replace("ORID", "SL"), Row[column].ToString(),
                                                Field.FieldTypeEnum.Normal));
                                            break;

                                        default:
                                            DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                            break;
                                    }
                                }
                                break;

                            case "MOV":
                                {
                                    // MOV is sent only from the MM table; for any other table it
                                    // is dropped.
                                    if (Table.ShortName != "MM")
                                    {
                                        continue;
                                    }

                                    // The MPT column decides how MOV is encoded. For MPT "3" the
                                    // value is converted to a whole number; Convert.ToInt32 rounds
                                    // halves to even, so 2.5 gives "2".
                                    if (Row[Table.GetColumnLongName("MPT")].ToString() == "3")
                                    {
                                        m_Fields.Add(new Field("MOV", Convert.ToInt32(Row[column]).ToString(), Field.FieldTypeEnum.Normal));
                                    }
                                    else
                                    {
                                        if (Row[Table.GetColumnLongName("MPT")].ToString() == "2")
                                        {
                                            // For MPT "2" the decimal value is scaled by 100, e.g.
                                            // 1.25 gives "125"; any other MPT falls back to
                                            // default conversion.
                                            m_Fields.Add(new Field("MOV", Convert.ToInt32(Convert.ToDecimal(Row[column]) * 100).ToString(),
                                                Field.FieldTypeEnum.Normal));
                                        }
                                        else
                                        {
                                            DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                        }
                                    }
                                }
                                break;

                            case "PT":
                                {
                                    // The unboxing cast needs the cell to hold a boxed long; any
                                    // other stored type, DBNull included, throws
                                    // InvalidCastException.
                                    if ((long)Row[column] == 99)
                                    {
                                        // PT 99 goes out as PT "1" with PB enabled; any other PT
                                        // is sent as it is with PB disabled, so every PT column
                                        // yields exactly one PB field.
                                        m_Fields.Add(new Field("PT", "1", Field.FieldTypeEnum.Normal));
                                        m_Fields.Add(new Field("PB",
                                                               ((int) Database.GalrorenCol.NegativeByCountEnum.Enabled).ToString(),
                                                               Field.FieldTypeEnum.Normal));
                                    }
                                    else
                                    {
                                        DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                        m_Fields.Add(new Field("PB",
                                                               ((int) Database.GalrorenCol.NegativeByCountEnum.Disabled).ToString(),
                                                               Field.FieldTypeEnum.Normal));
                                    }
                                }
                                break;

                            case "P1":
                            case "PB1":
                            case "PB2":
                            case "PB3":
                            case "P2FS":
                                {
                                    // For PLU rows with PRT "12", each of these price columns is
                                    // replaced by a PB1 field of "0". For other PLU rows they are
                                    // skipped here, because MergePluInBandFieldsIntoPluRecord adds
                                    // them from the band table.
                                    if (Table.ShortName == "PLU" && Row[Table.GetColumnLongName("PRT")].ToString() == "12")
                                    {
                                        m_Fields.Add(new Field("PB1", "0",
                                                                                Field.FieldTypeEnum.Normal));
                                    }
                                    else
                                    {
                                        if (Table.ShortName == "PLU")
                                        {
                                            continue;
                                        }
                                        else
                                        {
                                            DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                        }
                                    }
                                }
                                break;
                                #endregion
                            default:
                                {
                                    DefaultAddFieldBehaviour(scaleCommsParameters, column, Row);
                                    break;
                                }
                        }
                    }
                }
			}

			// Band prices are appended after the row's own fields. The M series correction runs
			// last so that it can see the PRT and PC fields already added.
			MergePluInBandFieldsIntoPluRecord(scaleCommsParameters, Table, Row);

		    CorrectInstructionForXSMScaleType(scaleCommsParameters, Table);
		}

		private void MergePluInBandFieldsIntoPluRecord(ScaleCommsParameters scaleCommsParameters, MXTable table, DataRow Row)
		{
			// The filter puts the band id, DID and PLU values into the expression without quotes,
			// e.g. "[Band ID] = 2 AND [x] = 5 AND [y] = 100", so these values must be numeric for
			// the Select to parse. Only the first matching row is used.
			if (table.ShortName == "PLU")
			{
				// Prices come from the in-band row that matches the current band and the row's DID
				// and PLU. If no row matches, no prices are merged.
				var pluInBand = ((MXDatabase)table.DataSet).GetPLUInBandTable();

				string did = pluInBand.GetColumnLongName("DID");
				string plu = pluInBand.GetColumnLongName("PLU");

				DataRow pluInBandRow = pluInBand.Select(String.Format("[{0}] = {1} AND [{2}] = {3} AND [{4}] = {5}",
																		"Band ID", scaleCommsParameters.BandID,
																		did, Row[did],
																		plu, Row[plu])).FirstOrDefault();
				if (pluInBandRow == null)
				{
					return;
				}
				// Only the five price columns are copied, through the default path with the band
				// table's column objects, so the index flag comes from the band table and the
				// values get substitutions when those columns are text.
				foreach (MXColumn column in pluInBandRow.Table.Columns)
				{
					switch (column.ShortName)
					{
						case "P1":
						case "PB1":
						case "PB2":
						case "PB3":
						case "P2FS":
							{
								DefaultAddFieldBehaviour(scaleCommsParameters, pluInBand.GetColumn(column.ShortName), pluInBandRow);
							}
							break;
					}
				}
			}
		}

		/// <summary>
		/// On MACH rows for XM or XT series, the fixed value replaces whatever the row holds. In
		/// every other case the row's value is sent the default way.
		/// </summary>
		private void AddKeyboardDesignId(ScaleCommsParameters scaleCommsParameters, DataRow Row, MXTable Table, MXColumn Column, string defaultValue)
		{
			bool addOld = false;

			if (Table.ShortName == "MACH")
			{
				if (scaleCommsParameters.ScaleType.ToUpperInvariant() == "XM SERIES" ||
										scaleCommsParameters.ScaleType.ToUpperInvariant() == "XT SERIES")
				{
					m_Fields.Add(new Field(Column.ShortName,
											defaultValue,
									   Field.FieldTypeEnum.Normal));
				}
				else
				{
					addOld = true;
				}
			}
			else
			{
				addOld = true;
			}

			if (addOld)
			{
				DefaultAddFieldBehaviour(scaleCommsParameters, Column, Row);
			}
		}

		private void DefaultAddFieldBehaviour(ScaleCommsParameters scaleCommsParameters, MXColumn Column, DataRow Row, bool internalUseOnly=false)
		{
			MXTable Table = (MXTable)Row.Table;

            bool indexed = Table.Index.Contains(Column.ColumnName);
			bool keyRequired = false;
			bool dataTypeSupported = false;
			// setValueToMxApi converts the cell to the scale's text form and reports through the
			// two ref flags whether the field is a key and whether its data type can be sent at
			// all.
			string addString = Column.setValueToMxApi(Row[Column], ref keyRequired, ref dataTypeSupported);

			// Store placeholders are replaced only in text or string columns, or in a column whose
			// short name is CLOB.
			if (Column.GetType() == typeof(MXColumnText) | Column.GetType() == typeof(MXColumnString) | Column.ShortName == "CLOB")
			{
				addString = PerformStoreSubstitutions(scaleCommsParameters, addString);
			}

			// A column whose type cannot be sent is dropped and only logged at debug level, so the
			// instruction can carry fewer fields than the row has writable columns.
			if (dataTypeSupported)
			{
				Field.FieldTypeEnum fieldType = (keyRequired == false) ? Field.FieldTypeEnum.Normal : Field.FieldTypeEnum.Key;
				m_Fields.Add(new Field(Column.ShortName, addString, fieldType, indexed, false, internalUseOnly));
			}
			else
			{
				m_Logger.DebugFormat("Field [{0}.{1}] was not added to list of fields sent to scale", Table.ShortName, Column.ShortName);
			}
		}

		/// <summary>
		/// Creates an instruction holding a single ready-made field.
		/// </summary>
		public Instruction(Field Field, Table.TableActionEnum Action)
		{
			Status = CommunicationsStatusEnum.Pending;
			m_Action = Action;
			m_Fields.Add(Field);
		}

		public void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			info.AddValue("m_Fields", m_Fields, typeof(BindingList<Field>));
			// m_Key is stored as it is; if Key was never read it is null, and the restored
			// instruction computes the key on first read.
			info.AddValue("m_Key", m_Key, typeof(string));
			info.AddValue("m_Action", m_Action, typeof(Table.TableActionEnum));
			info.AddValue("Status", Status, typeof(CommunicationsStatusEnum));
		}

		private void FormatEAN(ScaleCommsParameters scaleCommsParameters, DataRow Row, MXTable Table, MXColumn Column)
		{
			string BIDColumn = "";
			string BFDColumn = "";
			string BTColumn = "";
			//only PLU table has BIDColumn currently. Thats why we need this check
			if (Table.ShortName.ToUpper() == "PLU")
			{
				BIDColumn = Table.GetColumnLongName("BID");
				BFDColumn = scaleCommsParameters.BarcodeTable.GetColumnLongName("BFD");
				BTColumn = scaleCommsParameters.BarcodeTable.GetColumnLongName("BT");
			}

			object EAN = Row[Column];

			if (EAN.ToString() != "" && BIDColumn != null)
			{
				// A BID of 0, or a BID with no row in the barcode table, leaves the EAN as stored.
				if (Convert.ToInt32(Row[BIDColumn]) != 0)
				{
					//get the barcode format in the barcode format table
					DataRow barcodeRow = scaleCommsParameters.BarcodeTable.Select(
						String.Format("[{0}] = {1}", BIDColumn, Row[BIDColumn])).FirstOrDefault();

					if (barcodeRow != null)
					{
						var db = (MXDatabase) Table.DataSet;
						var barcode = new Barcode(barcodeRow[BFDColumn].ToString(),(Barcode.BarcodeTypeEnum) Convert.ToInt32(barcodeRow[BTColumn]), ref db);

						//format the barcode using this format
						EAN = barcode.FormatArticleNumberToBarcode(Row[Column].ToString());
					}
				}
			}
		    else if (scaleCommsParameters.ScaleType.ToUpperInvariant() == "M SERIES" || scaleCommsParameters.ScaleType.ToUpperInvariant() == "IM SERIES" || scaleCommsParameters.ScaleType.ToUpperInvariant() == "XS SERIES")
		    {
		        // Only an empty EAN on M, IM or XS series is replaced with "0"; XSM and other
		        // series keep the empty value.
		        EAN = "0";
		    }

		    bool indexed = Table.Index.Contains(Column.ColumnName);
		    bool keyRequired = false;
		    bool dataTypeSupported = false;

		    string addString = Column.setValueToMxApi(EAN, ref keyRequired, ref dataTypeSupported);

		    // Unlike the default path, this adds the field whether or not the data type is
		    // supported, always as Normal, and without store substitutions.
		    m_Fields.Add(new Field(Column.ShortName, addString, Field.FieldTypeEnum.Normal, indexed));
		}

		/// <summary>
		/// Returns the total of the lengths reported by the field writers. A null list writes
		/// nothing and returns 0.
		/// </summary>
		private static ulong writeToMxApiStream(IList<Field> fields, Stream stream, bool writeCountIfEmpty, MemoryStream tempBuffer)
		{
			if (fields == null)
			{
				return 0;
			}
			ulong length = 0;

			// The count excludes internal-only fields, e.g. 5 fields with 2 internal gives a count
			// of 3 followed by those 3 fields.
			int numFieldsToSend = fields.Count - fields.Where(w => w.InternalUseOnly).Count();

			// With writeCountIfEmpty false and nothing to send, not even a count is written, so
			// the result is 0.
			if (writeCountIfEmpty || numFieldsToSend > 0)
			{
				length += Field.writeLengthIndicatorToMxApiStream(stream, (ulong)numFieldsToSend);
			}

			foreach (Field field in fields)
			{
				if (!field.InternalUseOnly)
				{
					length += field.writeToMxApiStream(stream, tempBuffer);
				}
			}

			return length;
		}

		/// <summary>
		/// Writes the metadata fields, always prefixed by a count even when that count is 0, then
		/// this instruction's payload. The returned length covers both.
		/// </summary>
		public ulong writeToMxApiStream(IList<Field> metadataFields, Stream stream, MemoryStream tempBuffer)
		{
			if (!stream.CanWrite)
			{
				throw new ArgumentException("Application error: Stream is not writeable");
			}

			ulong length = writeToMxApiStream(metadataFields, stream, true, tempBuffer);
			// The stream and buffer are passed by ref, but the payload writer does not reassign
			// them.
			length += writePayloadToMxApiStream(ref stream, ref tempBuffer);

			return length;
		}

		private ulong writePayloadToMxApiStream(ref Stream stream, ref MemoryStream tempBuffer)
		{
			// The payload length is only known after the fields are written, so the writer has to
			// seek back to fill it in.
			if (!stream.CanSeek)
			{
				throw new ArgumentException("Application error: Stream must be seekable");
			}

			long fieldCountPosition = stream.Position;
			// Writes a zero-length placeholder where the real length will go.
			ulong length = Field.writeLengthIndicatorToMxApiStream(stream, 0);

			// Actual fields
			ulong fieldsLength = writeToMxApiStream(m_Fields, stream, false, tempBuffer);
			length += fieldsLength;

			// fill in the payload length
			long availablePosition = stream.Position;

			// The placeholder is overwritten in place, so the indicator for fieldsLength must take
			// the same number of bytes as the indicator for 0, or it would spill into the field
			// data. The position is then restored to the end of the output.
			stream.Position = fieldCountPosition;
			Field.writeLengthIndicatorToMxApiStream(stream, fieldsLength);
			stream.Position = availablePosition;

			// Done
			return length;
		}

		/// <summary>
		/// Joins the fields' string forms with no separator between them.
		/// </summary>
		public string ToString()
		{
			var sDump = new StringBuilder();

			foreach (Field field in m_Fields)
			{
				sDump.Append(field);
			}

			return sDump.ToString();
		}

		#region *** Keyboard Design Support Methods ***
		private static void TrimKeyboardDesignForCommunications(ref XDocument designFile)
		{
			// Each keyboard is trimmed in place. Keys and properties to remove are first collected
			// and removed after their loop, because removing an element while enumerating
			// Descendants would disturb the enumeration.
			foreach (XElement keyboardElement in designFile.Descendants("menu").Descendants("keyboard"))
			{
				List<XElement> keysToRemove = new List<XElement>();

				foreach (XElement keyElement in keyboardElement.Descendants("keys").Descendants("key"))
				{
					// The menu type is read from the first menu's type attribute, once per key. A
					// missing attribute, or an id or type that is not an integer, makes this
					// throw.
					int menuType = Convert.ToInt32(designFile.Descendants("menu").Attributes("type").First().Value);
					int keyId = Convert.ToInt32(keyElement.Attribute("id").Value);

					// Only for the 58-key XS series layout, keys with an id above 58 are dropped;
					// all other layouts keep every key.
					if (menuType == (int)GalrorenCol.KeyboardTypeEnum.XSSeries58Key && keyId > 58)
					{
						keysToRemove.Add(keyElement);
					}
					else
					{
						List<XElement> propertiesToRemove = new List<XElement>();

						foreach (XElement property in keyElement.Descendants("property"))
						{
							// Behaviour and sound properties are kept in full; appearance keeps
							// colour1, colour2 and media_id, font keeps colour, and text keeps
							// main_text. Any other type is removed.
							switch (property.Attribute("type").Value)
							{
								case "behaviour":
								case "sound":
									break;

								case "appearance":
									if (property.Attribute("name").Value != "colour1" && property.Attribute("name").Value != "colour2" && property.Attribute("name").Value != "media_id")
									{
										propertiesToRemove.Add(property);
									}
									break;

								case "font":
									if (property.Attribute("name").Value != "colour")
									{
										propertiesToRemove.Add(property);
									}
									break;

								case "text":
									if (property.Attribute("name").Value != "main_text")
									{
										propertiesToRemove.Add(property);
									}
									break;

								default:
									propertiesToRemove.Add(property);
									break;
							}
						}

						for (int L = 0; L < propertiesToRemove.Count; L++)
						{
							XElement removeProperty = propertiesToRemove[L];
							removeProperty.Remove();
						}
					}
				}

				// Each keyboard's thumbnail is emptied; First() throws if a keyboard has no
				// thumbnail element.
				keyboardElement.Descendants("thumbnail").First().Value = "";

				keysToRemove.ForEach(keyElement2 => keyElement2.Remove());
			}
		}

		private static void ConvertDesignIdToXtraKeyboardId(MXTable Table, ref XDocument designFile)
		{
			// The menu id is rewritten from the design's keyboard type, e.g. an XMPayment design
			// gets id "6". Types not listed keep their existing id.
			int keyboardTypeInDesign = Convert.ToInt32(designFile.Descendants("menu").Attributes("type").First().Value);
			switch (keyboardTypeInDesign)
			{
				case (int)GalrorenCol.KeyboardTypeEnum.XMMain:
					designFile.Descendants("menu").Attributes("id").First().Value = "1";
					break;

				case (int)GalrorenCol.KeyboardTypeEnum.XMMoreBar:
					designFile.Descendants("menu").Attributes("id").First().Value = "2";
					break;

				case (int)GalrorenCol.KeyboardTypeEnum.XMFixed:
					designFile.Descendants("menu").Attributes("id").First().Value = "4";
					break;

				case (int)GalrorenCol.KeyboardTypeEnum.XMPayment:
					designFile.Descendants("menu").Attributes("id").First().Value = "6";
					break;

				case (int)GalrorenCol.KeyboardTypeEnum.XMUserFunctions:
					designFile.Descendants("menu").Attributes("id").First().Value = "3";
					break;

				case (int)GalrorenCol.KeyboardTypeEnum.XMOperators:
					designFile.Descendants("menu").Attributes("id").First().Value = "5";
					break;
			}
		}

		private static void FixMessageTypeId(ref XDocument designFile)
		{
			// Only property elements named message_type, directly under a properties element
			// inside a keyboard, are checked; a property without a name attribute throws here.
			var elements = designFile.Descendants("menu").Descendants("keyboard").Descendants("properties").Elements("property").Where(e => e.Attribute("name").Value == "message_type");
			foreach (XElement element in elements)
			{
				if (element != null)
				{
					// A value of 0 is replaced with 34 and any other value is left alone. A value
					// that is not an integer throws, and nothing in the constructor catches it.
					if (Convert.ToInt32(element.Value) == 0)
					{
						element.Value = "34";
					}
				}
			}
		}
		#endregion

		private void CorrectInstructionForXSMScaleType(ScaleCommsParameters scaleCommsParameters, MXTable Table)
		{
			// For PLU rows on M series scales, a PRT of "12" is changed to "0", and PC is also set
			// to "0" when that field is present.
			if (Table.ShortName == "PLU")
			{
				if (scaleCommsParameters.ScaleType.ToUpperInvariant() == "M SERIES")
				{
					Field PRTField = m_Fields.Where(i => i.Name == "PRT").FirstOrDefault();
					if (PRTField != null)
					{
						if (PRTField.Value == "12")
						{
							Field PCField = m_Fields.Where(i => i.Name == "PC").FirstOrDefault();
							PRTField.Value = "0";
							if (PCField != null)
							{
								PCField.Value = "0";
							}

							// Reading Key here computes and caches the key; the cache is then kept
							// for any later read and for serialization.
							m_Logger.Debug("Disabled Timed Promotion for M Series PLU " + Key);
						}
					}
				}
			}
		}

		#region *** Store Substitution Functions ***
		/// <summary>
		/// Replaces each store and band placeholder, e.g. "Shop %%+store.storeid%%" with StoreID 42
		/// gives "Shop 42". The match is case-sensitive, and a null replacement value (for example
		/// an empty address line) removes the placeholder from the text.
		/// </summary>
		private static string PerformStoreSubstitutions(ScaleCommsParameters scaleCommsParameters, string value)
		{
			value = value.Replace("%%+store.storeid%%", scaleCommsParameters.StoreID.ToString());
			value = value.Replace("%%+store.storename%%", scaleCommsParameters.StoreName);
			value = value.Replace("%%+store.addr1%%", scaleCommsParameters.AddressLine1);
			value = value.Replace("%%+store.addr2%%", scaleCommsParameters.AddressLine2);
			value = value.Replace("%%+store.addr3%%", scaleCommsParameters.AddressLine3);
			value = value.Replace("%%+store.addr4%%", scaleCommsParameters.AddressLine4);
			value = value.Replace("%%+store.postcode%%", scaleCommsParameters.PostCode);
			value = value.Replace("%%+store.contactname%%", scaleCommsParameters.ContactName);
			value = value.Replace("%%+store.email%%", scaleCommsParameters.EMail);
			value = value.Replace("%%+store.tel%%", scaleCommsParameters.Tel);
			value = value.Replace("%%+store.fax%%", scaleCommsParameters.Fax);

			value = value.Replace("%%+band.bandid%%", scaleCommsParameters.BandID.ToString());
			value = value.Replace("%%+band.bandname%%", scaleCommsParameters.BandName);
			
			return value;
		}
		#endregion
	}
}
