/*
 * Imports the records that scale reads return into the open project's database. Each batch must
 * first be registered, through the constructor or AddBatch, which stores per-batch state keyed by
 * batch ID. ProcessResponse walks a response's records, and ResponseRecordReadComplete routes each
 * one by short table name: keyboard and label designs, media files, and everything else go to
 * ImportDatabaseTable. On the first record of each table in a batch, that method clears the table
 * if it is a network table, maps the payload fields, converts BCODE barcodes, adds the row and
 * seeds operator roles. When adding a row fails, the status is set to Errors and the exception is
 * attached to the record. Missing temporary files, unknown batches and failed barcode conversions
 * throw.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Database;
using Database_Editor;
using Driver_Adapter;
using Localisation;
using log4net;
using GalleNix;

namespace JobManager
{
    public class DatabaseLoader
    {
        /// <summary>
        /// The logger is created with typeof(JobProcessor), so these messages appear under that
        /// type's logger name.
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(JobProcessor));

        /// <summary>
        /// State kept for one batch between records. The same instance is looked up for every
        /// record of that batch.
        /// </summary>
        private class OneScaleReadCommsIntoDatabaseCallbackStateData
        {
            public IProject project;
            public bool BarcodeNeedsConversion;
            public long NetworkID;
            public long BatchID;
            public int BandID;
            public NetworkScale networkScale; // can be null for new MXB scales we range scaled to. Which is ok.
            /// <summary>
            /// Holds the short names of tables already considered for clearing in this batch.
            /// Clearing therefore happens at most once per table per batch, and later records add
            /// to the table instead of wiping earlier ones.
            /// </summary>
            public List<string> clearedTableShortNames = new List<string>();
        }

        /// <summary>
        /// One entry per batch ID. Dictionary.Add throws ArgumentException if AddBatch is called
        /// twice with the same ID.
        /// </summary>
        private readonly Dictionary<long, OneScaleReadCommsIntoDatabaseCallbackStateData> batchStateData = new Dictionary<long, OneScaleReadCommsIntoDatabaseCallbackStateData>();

        public DatabaseLoader(long batchId, IProject project, NetworkScale networkScale)
        {
            AddBatch(batchId, project, networkScale);
        }

        public void AddBatch(long batchId, IProject project, NetworkScale networkScale)
        {
            var freshStateData = new OneScaleReadCommsIntoDatabaseCallbackStateData();
            // A null network ID leaves NetworkID at 0, which makes ImportDesigns skip writing
            // keyboard IDs to MACH, because it requires networkID > 0.
            long? networkId = JobBuilder.GetBatchNetworkID(batchId);

            freshStateData.project = project;
            freshStateData.BatchID = batchId;
            freshStateData.BandID = JobBuilder.GetBatchBandID(batchId);
            freshStateData.networkScale = networkScale;
            if (networkId != null)
                freshStateData.NetworkID = networkId.Value;

            batchStateData.Add(batchId, freshStateData);
        }

        private OneScaleReadCommsIntoDatabaseCallbackStateData getBatchStateData(long batchID)
        {
            // A batch that was never added causes an ApplicationException instead of a default
            // state.
            if (batchStateData.ContainsKey(batchID))
                return batchStateData[batchID];

            throw new ApplicationException(string.Format("BatchID={0} not found in state data", batchID));
        }
        
        public void ProcessResponse(long batchId, ref object userStateData, string shortTableName, Response Response)
        {
            // One status variable is shared by all records in this call, so once a record sets
            // Errors it stays Errors for the rest. The value is not returned to the caller.
            Driver.CommunicationsStatusEnum Status = Driver.CommunicationsStatusEnum.Ok;
            // A null response is a no-op.
            if (null != Response)
            {
                foreach (ResponseRecord Record in Response.Records)
                {
					ResponseRecordReadComplete(batchId, shortTableName, ref userStateData, ref Status, Record);
                }
            }
        }

        public void ResponseRecordReadComplete(long batchId, string ShortTableName, ref object callbackStateData, ref Driver.CommunicationsStatusEnum status, ResponseRecord record)
        {
            // A null record is ignored before the batch lookup, so an unknown batch ID throws only
            // for non-null records.
            if (null != record)
            {
				OneScaleReadCommsIntoDatabaseCallbackStateData cbStateData = getBatchStateData(batchId);
				switch (ShortTableName)
                {
                    case "DKYB":
                        // Only keyboard designs pass the network ID. Label designs use the default
                        // of 0, so ImportDesigns never writes MACH columns for them.
                        ImportDesigns(cbStateData.project, ref record, ref status, ICapabilityFile.CapabilityType.Keyboard, cbStateData.NetworkID);
                        break;
                    case "LFMT":
                        ImportDesigns(cbStateData.project, ref record, ref status, ICapabilityFile.CapabilityType.Label);
                        break;
                    case "MEDIA":
                        ImportMedia(cbStateData.project, ref record, ref status);
                        break;
                    default:
                        // ClearTable is false, so only the fixed network tables in
                        // ImportDatabaseTable are cleared. The batch's list is passed so that
                        // clearing happens once per table.
                        ImportDatabaseTable(cbStateData.project, ref record, ShortTableName, false, ref cbStateData.clearedTableShortNames, ref status, cbStateData.networkScale);

                        break;

                }
            }
        }

        private static void ImportDesigns(IProject project, ref ResponseRecord ResponseRecord, ref Driver.CommunicationsStatusEnum status, ICapabilityFile.CapabilityType type, long networkID = 0)
        {
            // machineID starts at 0, not null, so the HasValue test passes even before a MID field
            // arrives. The final save uses whatever machineID holds after the whole loop, so MID
            // may come before or after CLOB.
            int? machineID = 0;
            int importedDesignId, designType;
            importedDesignId = 0;
            designType = 0;
            Dictionary<string, object> colValues = new Dictionary<string, object>();
            foreach (ResponseField Field in ResponseRecord.PayloadFields)
            {
                switch (Field.Name.ToUpperInvariant())
                {
                    case "CLOB":
                        // The driver gives CLOB as the path of a temporary file; if the file is
                        // missing, the import stops with an exception.
                        if (!File.Exists(Field.Value))
                        {
                            throw new ApplicationException(string.Format(Translate.GetScreenText("Driver created temporary file '{0}' but the application could not locate it."), Field.Value));
                        }
                        // designType and importedDesignId are filled in by ReplaceDesign and then used to choose the MACH
                        // column.
                        project.ReplaceDesign(Field.Value, type, ref designType, ref importedDesignId);
                        //for keys we need to return the DKYB column value and NOT the DKYB.KDIDD value like we do for legends
                        if (type == ICapabilityFile.CapabilityType.Keyboard && networkID > 0 && machineID.HasValue)
                        {
                            switch (project.Scale.ToUpperInvariant())
                            {
                                // These scale types write the imported ID to KDIDD whatever
                                // designType is returned.
                                case "IM SERIES":
                                case "M SERIES":
                                case "XSM SERIES":
                                    colValues.Add("KDIDD",importedDesignId);
                                    break;
                                case "XS SERIES":
                                    // For XS SERIES, designType selects the target column; any value other
                                    // than 54 or 55 writes nothing.
                                    if (designType == (int)GalrorenCol.KeyboardTypeEnum.XSSeries58Key)
                                    {
                                        colValues.Add("KDIDD",importedDesignId);
                                    }
                                    else if (designType == (int)GalrorenCol.KeyboardTypeEnum.XSSeriesTK)
                                    {
                                        colValues.Add("KDIDTK", importedDesignId);
                                    }
                                    break;
                            }
                        }
                        // A failed delete of the temporary file is only logged, so a locked file
                        // does not fail the import.
                        try
                        {
                            File.Delete(Field.Value);
                        }
                        catch (Exception ex)
                        {
                            m_Logger.Error(ex.Message);
                        }
                        break;
                    case "MID":
                        // Int32.Parse throws on a non-numeric value, and the exception leaves this
                        // method uncaught.
                        machineID = Int32.Parse(Field.Value);

                        break;
                }
            }
            // With no column values, as for labels or scale types not listed above, nothing is
            // written. Otherwise a single call saves every collected MACH column.
            if (colValues.Count > 0)
            {
                //save the id in the DB
                SQLCEDatabaseFunctions.SetScaleIMDBColumnValues(networkID, machineID.Value, "MACH", colValues);
            }
        }

        private static void ImportMedia(IProject project, ref ResponseRecord ResponseRecord, ref Driver.CommunicationsStatusEnum status)
        {
            // Media can only be stored if the database defines a media table; otherwise the whole
            // record fails.
            Database.MXTable MediaTable = project.Database.GetMediaTable();
            if (null == MediaTable)
            {
                throw new ApplicationException("Scale has returned media, but no media table in database.");
            }

            Dictionary<string, string> RecordMap = new Dictionary<string, string>();
            foreach (ResponseField Field in ResponseRecord.PayloadFields)
            {
                // If a field name repeats, the first value wins.
                if (!RecordMap.ContainsKey(Field.Name)) RecordMap.Add(Field.Name, Field.Value);
            }

            if (0 < RecordMap.Count)
            {
                string MediaFilePath = "";
                string MediaFilename = "";
                string Filename = "";

                // The file name comes from DESC, or else from MEID; for example, MEID "12" gives
                // "Media_ID_12". If neither key is present, the indexer throws
                // KeyNotFoundException.
                if (RecordMap.ContainsKey("DESC"))
                {
                    MediaFilename = RecordMap["DESC"].ToString();
                }
                else
                {
                    MediaFilename = "Media_ID_" + RecordMap["MEID"];
                }
                // Rejects names that contain invalid file-name characters, including directory
                // separators, and the names "." and "..". Each name therefore stays one path
                // segment under the media folder.
                EnsurePlainFileName(MediaFilename);

                switch (project.Scale.ToUpperInvariant())
                {
                    case "M SERIES":
                    case "IM SERIES":
                    case "XS SERIES":
                    case "XSM SERIES":
                        // Older families store every image as .bmp under Images. For example,
                        // Location "C:\P" and DESC "Logo" give "C:\P\Data\Media\Images\Logo.bmp".
                        MediaFilePath = string.Format(@"{0}{1}\{2}.bmp", project.Location, @"\Data\Media\Images", MediaFilename);
                        break;
                    case "XM SERIES":
                    case "XT SERIES":
                        if (RecordMap.ContainsKey("MFE"))
                        {
                            // The name is checked again with the MFE extension appended, because
                            // that combined string becomes the file name.
                            EnsurePlainFileName(MediaFilename + RecordMap["MFE"]);
                            // The media type worked out from the MFE extension picks the
                            // subfolder: picture to Images, movie to Videos, sound to Sounds, and
                            // anything else to the Media root.
                            switch (Database.MXTable.GetMediaTypeFromFileExtension(Path.GetExtension(RecordMap["MFE"].ToString())))
                            {
                                case Database.GalrorenCol.MediaTypeEnum.picture:
                                    MediaFilePath = project.Location + @"\Data\Media\Images";
                                    break;
                                case Database.GalrorenCol.MediaTypeEnum.movie:
                                    MediaFilePath = project.Location + @"\Data\Media\Videos";
                                    break;
                                case Database.GalrorenCol.MediaTypeEnum.sound:
                                    MediaFilePath = project.Location + @"\Data\Media\Sounds";
                                    break;
                                default:
                                    MediaFilePath = project.Location + @"\Data\Media";
                                    break;

                            }
                            MediaFilePath += string.Format(@"\{0}{1}", MediaFilename, RecordMap["MFE"]);
                        }
                        else
                        {
                            MediaFilePath += @"\" + MediaFilename;
                        }
                        break;

                }
                // Backslashes are replaced with the platform separator, so the same format strings
                // work on hosts that use '/'.
                MediaFilePath = MediaFilePath.Replace('\\', Path.DirectorySeparatorChar);
                // MSFNAME holds the driver's temporary file path. A missing key throws, and a
                // missing file raises the ApplicationException below.
                Filename = RecordMap["MSFNAME"].ToString();
                if (!File.Exists(Filename))
                {
                    throw new ApplicationException(string.Format(Translate.GetScreenText("Driver created temporary file '{0}' but the application could not locate it."), Filename));
                }
                // The old file is deleted first because File.Move throws if the destination
                // already exists.
                if (File.Exists(MediaFilePath))
                {
                    File.Delete(MediaFilePath);
                }
                File.Move(Filename, MediaFilePath);
                GalleNix.Common.SetFileAccessPermisions(MediaFilePath);
                // MSFNAME is rewritten to the final path before the row is added, so the table
                // stores where the file now lives, not the temporary path.
                RecordMap["MSFNAME"] = MediaFilePath;
                try
                {
                    MediaTable.AddRecordMxApiFormat(RecordMap);
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                    status = Driver.CommunicationsStatusEnum.Errors;
                    Driver.addExceptionInfoToResponse(ResponseRecord, Driver.ExceptionLocationEnum.JobManager_dlBarcodeConversion, ex);
                }
            }
        }

        /// <summary>
        /// Used for both the bare name and the name with its extension; it throws instead of
        /// returning a result.
        /// </summary>
        private static void EnsurePlainFileName(string name)
        {
            if (name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 || name == "." || name == "..")
            {
                throw new ApplicationException(string.Format("Scale has returned media with an invalid file name '{0}'.", name));
            }
        }

        public static Database.MXTable ImportDatabaseTable(IProject project, ref ResponseRecord ResponseRecord, string TableShortName, bool ClearTable, ref List<string> clearedTableShortNameList, ref Driver.CommunicationsStatusEnum status, NetworkScale networkScale)
        {
            Database.MXTable MxTable = project.Database.GetTableByShortName(TableShortName);
            // A short name the project database does not know is skipped: nothing is cleared, and
            // null is returned.
            if (null == MxTable)
            {
                m_Logger.DebugFormat("Table {0} is not an IMDb table, skipping import", TableShortName);
                return null;
            }

            //We need to clear certain tables for networked scales even though we normally want to retain the setting configured 
            if (!clearedTableShortNameList.Contains(TableShortName))
            {
                clearedTableShortNameList.Add(TableShortName);
                var isNetworkTable = false;
                // These network tables are cleared on their first record in every batch. Other
                // tables are cleared only when the caller passes ClearTable = true.
                switch (MxTable.ShortName)
                {
                    case "MENUSEC":
                    case "FIR":
                    case "ORL":
                    case "MACH":
                    case "PLUEDIT":
                    case "MENULNK":
                    case "LPC":
                    case "PLUDATES":
                    case "BLU":
                    case "MMI":
                        isNetworkTable = true;
                        break;
                    default:
                        isNetworkTable = ClearTable;
                        break;
                }
                if (isNetworkTable)
                {
                    MxTable.Clear();
                    // When the scale is known, its rows in IMDB_RECORDS for this table are also
                    // deleted, using its internal machine ID and network ID.
                    if (networkScale != null)
                    {
                        SQLCEDatabaseFunctions.DeleteRowsForIMDBTableInIMDB_RECORDS(MxTable.ShortName,networkScale.InternalMachineID,networkScale.NetworkID);
                    }
                    m_Logger.TraceFormat("Table ({0}) data cleared", TableShortName);
                }
            }

            //Update the table values
            m_Logger.Trace("Payload ================");
            Dictionary<string, string> RecordMap = new Dictionary<string, string>();
            foreach (ResponseField Field in ResponseRecord.PayloadFields)
            {
                if (Field.Name == "CLOB")
                {
                    // The response includes a file name with the whole contents of the LPC table.
                    // This is because the c3 sql doesn't allow for such large blobs and it causes issues in memory
                    // The temporary file needs deleting once we have read it 
                    String filepath = Field.Value;
                    if (!File.Exists(filepath))
                    {
                        throw new ApplicationException(string.Format(Translate.GetScreenText("Driver created temporary file '{0}' but the application could not locate it."), filepath));
                    }
                    // The field's value becomes the file contents, so the record map stores text
                    // instead of the temporary path.
                    Field.Value = File.ReadAllText(filepath);
                    try 
                    {
                        File.Delete(filepath);
                    }
                    catch (Exception ex)
                    {
                        m_Logger.Error(ex);
                    }
                }
                string recordData;
                // Only the BFD field of the BCODE table is sent through barcode conversion, and
                // the comparison ignores case. A conversion failure throws here, outside the try
                // below, so it leaves this method.
                if (TableShortName.ToUpperInvariant() == "BCODE" & Field.Name.ToUpperInvariant() == "BFD")
                {
                    recordData = ConvertBarcodeFormat(project, Field.Value, MxTable.TableNameTranslated, Field.FormattedName);
                }
                else
                {
                    recordData = Field.Value;
                }

                // Duplicate field names keep their first value; later ones are dropped without a
                // log entry.
                if (!RecordMap.ContainsKey(Field.Name))
                {
                    m_Logger.TraceFormat("Payload Field: {0} = {1}", Field.Name, recordData);
                    RecordMap.Add(Field.Name, recordData);
                }
            }
            // An empty payload adds no row, but CreateDefaultXSOperatorRoles below still runs.
            if (0 < RecordMap.Count)
            {
                try
                {
                    //need to add some mandatory fields
                    switch (MxTable.ShortName)
                    {
                        // On networked scales, LPC and PLUDATES rows get MID and _NETID from
                        // networkScale when the response did not supply them. Existing values are
                        // not overwritten.
                        case "LPC":
                        case "PLUDATES":
                            if (null != networkScale) //part of a network
                            {
                                if (!RecordMap.ContainsKey("MID")) RecordMap.Add("MID", networkScale.InternalMachineID.ToString());
                                if (!RecordMap.ContainsKey("_NETID")) RecordMap.Add("_NETID", networkScale.NetworkID.ToString());
                            }
                            break;
                    }
                    MxTable.AddRecordMxApiFormat(RecordMap);
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                    status = Driver.CommunicationsStatusEnum.Errors;
                    Driver.addExceptionInfoToResponse(ResponseRecord, Driver.ExceptionLocationEnum.JobManager_dlBarcodeConversion, ex);
                }
            }
            // Runs for every imported table whether or not a row was added, but it acts only on
            // ORL.
            CreateDefaultXSOperatorRoles(MxTable, ref ResponseRecord, ref status);
            return MxTable;
        }

        private static string ConvertBarcodeFormat(IProject project, string SourceBarcode, string uiTableName, string uiFieldName)
        {
            bool BarcodeNeedsConversion = false;

            string convertedBarcode = SourceBarcode;

            switch (project.Scale.ToUpperInvariant())
            {
                case "XT SERIES":
                case "XM SERIES":

                {
                    var version = int.Parse(project.Version.Replace(".", ""));

                    if (version < 3100)
                    {
                        BarcodeNeedsConversion = true;
                    }
                }
                    break;
                default:
                    BarcodeNeedsConversion = true;
                    break;
            }
            if (BarcodeNeedsConversion)
            {
                string ConvertStatus = "";
                m_Logger.Trace("Source barcode = " + SourceBarcode);
                // UpConvert returns the converted text and reports problems through ConvertStatus,
                // which stays empty on success.
                convertedBarcode = NativeMethods.UpConvert(SourceBarcode, ref ConvertStatus);
                m_Logger.Trace("Converted barcode = " + convertedBarcode);
                m_Logger.Trace("Conversion status = " + ConvertStatus);
                //Sometimes converted barcodes need correctng
                CorrectConvertedBarcode(project, SourceBarcode, ref convertedBarcode, ref ConvertStatus);

                // A status set by either UpConvert or the correction step stops the import of this
                // record.
                if (!string.IsNullOrEmpty(ConvertStatus))
                {
                    throw new ApplicationException(string.Format(Translate.GetScreenText("Field {0}.{1} could not be converted to the current format. Error message={2}"), uiTableName, uiFieldName, ConvertStatus));
                }
            }
            return convertedBarcode;
        }

        /// <summary>
        /// Corrects things in the converted barcode the converter gets wrong
        /// </summary>
        /// <param name="SourceBarcode"></param>
        /// <param name="ConvertedBarcode"></param>
        /// <param name="ConvertStatus"></param>
        private static void CorrectConvertedBarcode(IProject project, string SourceBarcode, ref string ConvertedBarcode, ref string ConvertStatus)
        {
            switch (project.Scale.ToUpperInvariant())
            {
                case "IM SERIES":
                case "XS SERIES":
                case "M SERIES":
                case "XSM SERIES":
                    
                    //The converter wrongly adds %%+%%+ to the start of the barcode even when it wasn't there in the first place
                    if (!(SourceBarcode.StartsWith("%%+%%+")) && ConvertedBarcode.StartsWith("%%+%%+"))
                    {
                        try
                        {
                            m_Logger.Debug("MessageConvertor may have converted barcode incorrectly as it now starts with %%+%%+, attempting to correct it");
                            // Removes the six prefix characters; for example, "%%+%%+ABC" becomes
                            // "ABC".
                            ConvertedBarcode = ConvertedBarcode.Substring(6, ConvertedBarcode.Length - 6);
                            ConvertedBarcode = ConvertedBarcode.Replace("%%!CHK", "%%+!CHK");
                            MXDatabase Imdb = project.Database;
                            // The string is parsed as an IMlike barcode and printed back, so the
                            // result comes out in that type's canonical form. A parse failure sets
                            // ConvertStatus, which makes ConvertBarcodeFormat throw.
                            var Barcode = new Database_Editor.Barcode(ConvertedBarcode, Database_Editor.Barcode.BarcodeTypeEnum.IMlike, ref Imdb);
                            ConvertedBarcode = Barcode.ToString();

                            m_Logger.Debug("Corrected barcode = " + ConvertedBarcode);
                        }
                        catch (Exception ex)
                        {
                            m_Logger.Error(ex);
                            ConvertStatus = "Problem occurred when attempting to correct converted barcode.";
                        }
                    }
                    // For these four scale types, every "!AL" becomes "!AR", whether or not the
                    // prefix was stripped; for example, "X!AL" becomes "X!AR". Other scale types
                    // are returned unchanged.
                    if (ConvertedBarcode.Contains("!AL"))
                    {
                        m_Logger.Debug("Correcting barcode alighnment from Align Left (AL) to Align Right (AR)");
                        ConvertedBarcode = ConvertedBarcode.Replace("!AL", "!AR");
                        m_Logger.Debug("Alignment Corrected barcode = " + ConvertedBarcode);
                    }
                    break;
            }
        }

        /// <summary>
        /// Populates the operator role table with default rows for every role in range that has no row yet
        /// </summary>
        /// <param name="databaseTable"></param>
        /// <param name="responseRecord"></param>
        /// <param name="status"></param>
        private static void CreateDefaultXSOperatorRoles(Database.MXTable databaseTable, ref ResponseRecord responseRecord, ref Driver.CommunicationsStatusEnum status)
        {
            try
            {
                if ("ORL" == databaseTable.ShortName)
                {
                    // If DataSet is not an MXDatabase, imdb is null, and reading ScaleType throws
                    // into the catch below, which marks the record as errored.
                    MXDatabase imdb = databaseTable.DataSet as MXDatabase;
                    switch (imdb.ScaleType)
                    {
                        case "IM SERIES":
                        case "M SERIES":
                        case "XS SERIES":
                        case "XSM SERIES":

                            var oridColName = databaseTable.GetColumnLongName("ORID");
                            var descColName = databaseTable.GetColumnLongName("DESC");
                            // FirstRange gives the lowest allowed ORID at index 0 and the highest
                            // at index 1, and the loop covers both ends. For example, a range of 1
                            // to 10 creates up to ten roles.
                            var orRange = databaseTable.GetColumn("ORID").FirstRange;

                            //Convert.ToInt32 uses round rather than floor, which is ideal for this case given the decimals are just float errors and we want ints
                            for (int orRoleCount = Convert.ToInt32(orRange[0]); orRoleCount <= Convert.ToInt32(orRange[1]); orRoleCount++)
                            {
                                int operatorRoleID = orRoleCount;

                                //We need to create the operator role if it doesn't exist
                                DataRow row = databaseTable.Rows.Cast<DataRow>().Where(r => Convert.ToInt64(r[oridColName]) == operatorRoleID).FirstOrDefault();
                                if (null == row)
                                {
                                    row = databaseTable.NewRow();
                                    row[oridColName] = operatorRoleID;
                                    // The description is the translated table name followed by the
                                    // ID; for example, table name "T" and ID 3 give "T 3".
                                    row[descColName] = string.Format("{0} {1}", databaseTable.TableNameTranslated, operatorRoleID);
                                    databaseTable.Rows.Add(row);
                                    // AcceptChanges marks the new row as Unchanged, so it does not
                                    // appear as a pending insert to anything that relies on
                                    // DataRow state.
                                    row.AcceptChanges();
                                    m_Logger.Debug("Created operator role " + operatorRoleID);
                                }
                            }
                            break;
                    }
                }

            }
            catch (Exception ex)
            {
                m_Logger.Error("Exception occurred when attempting to create default operator role records", ex);
                // Any failure while seeding roles marks the record as errored and attaches a
                // wrapped exception, without stopping the import of the table.
                status = Driver.CommunicationsStatusEnum.Errors;
                Driver.addExceptionInfoToResponse(responseRecord, Driver.ExceptionLocationEnum.JobManager_dlBarcodeConversion, new Exception(Translate.GetScreenText("Failed to create default operator records"), ex));
            }
        }

    }
}
