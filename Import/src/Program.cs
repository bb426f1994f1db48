/*
 * Imports CSV files into a project database for each configured instance, one instance after
 * another. For each instance, Main locks the project folder, opens its database and parses the
 * augmentation file and every CSV into the shared records list. If it holds the lock, it writes
 * those records straight into the database; otherwise it queues them as serialized rows in the
 * CHANGES table for mxbProxy to import. The changes are then sent through mxsProxy and accepted,
 * unless -v or -d stops the run earlier. The static fields carry per-instance state between these
 * steps, so the calls must run in the order Main makes them, and returnCode builds up the exit
 * code across all instances.
 */
namespace Import
{
  using System;
  using System.Collections.Generic;
  using System.Data;
  using System.Data.SqlClient;
  using System.Globalization;
  using System.IO;
  using System.Linq;
  using System.Reflection;
  using System.Text.RegularExpressions;
  using Augmentation;
  using Database;
  using Fclp;
  using Localisation;
  using Microsoft.VisualBasic.FileIO;
  using GalleNix;

  internal class Program
  {
    /// <summary>
    /// Parameterised insert used by writeRecordToChangeDataDB, which writes one row per record
    /// keyed by the peer's short instance name and the table's short name, with the serialized
    /// change row in CLOB.
    /// </summary>
    private const string STR_INSERT_SQL = "INSERT INTO [CHANGES] ([INSTANCE], [TABLE_NAME], [CLOB]) VALUES (@INSTANCE, @TABLE_NAME, @CLOB)";
    private static readonly string localDBFilename = IniFile.GetAppDataFolderWithoutInstanceName() + "Change Data\\ChangeData15.mdf";
    // The CHANGES catalog on the configured server, as Database's ChangeDataManagement reads it (LocalDB is Windows-only).
    private static string changeDataConnection => string.Format("Data Source={0};Initial Catalog=CHANGEDATA;{1};MultipleActiveResultSets=True", SQLCEDatabaseFunctions.ServerName, SQLCEDatabaseFunctions.GetLoginForConnectionString(SQLCEDatabaseFunctions.SQLServerAuthentication, SQLCEDatabaseFunctions.SQLUsername, SQLCEDatabaseFunctions.SQLPassword));
    /// <summary>
    /// Fields of an incoming PLU row that belong on its PLUBAND row; getPLURecord strips them along
    /// with BAND, and the two PLUBAND builders carry them over.
    /// </summary>
    private static readonly string[] PLUBAND_FIELDS = { "P1", "PB1", "PB2", "PB3", "P2FS" };
    private const string BAND = "BAND";
    private const string DID = "DID";
    private const string PLU = "PLU";
    private const string P1 = "P1";
    private const string PB1 = "PB1";
    private const string PB2 = "PB2";
    private const string PB3 = "PB3";
    private const string P2FS = "P2FS";
    /// <summary>
    /// True only while this process holds the project's lock file. It decides whether records are
    /// written straight into db or routed through the CHANGES table, and which proxy accepts the
    /// changes.
    /// </summary>
    private static bool databaseDirectMode = false;
    /// <summary>
    /// Set by lockProject for the current peer; it stays empty when no project folder is found.
    /// </summary>
    private static string projectFolder = "";
    private static MXBusinessProxy mxbProxy = null;
    private static MXSchedulerProxy mxsProxy = null;
    private static MXDatabase db = null;
    /// <summary>
    /// Filled by parseFiles for the current instance and read by applyChanges, sendChanges and
    /// acceptChanges; when it is empty all three skip their work and report success.
    /// </summary>
    private static readonly List<Record> records = new List<Record>();
    /// <summary>
    /// Augmentation actions, run in file order on every parsed row before validation.
    /// </summary>
    private static readonly List<Augmentation.Action> actions = new List<Augmentation.Action>();
    private static string currentPeerLongName;
    private static string currentPeerShortName;
    private static FileStream lockFile = null;
    private static Options options;
    /// <summary>
    /// Shared by all instances; each failing step overwrites it, so the last failure recorded wins,
    /// except that a missing project only replaces OK with WARNING.
    /// </summary>
    private static RETURN_CODES returnCode = RETURN_CODES.OK;

    /// <summary>
    /// Process exit codes: negative values are failures, and WARNING means the run finished but
    /// something was skipped or ambiguous.
    /// </summary>
    private enum RETURN_CODES
    {
      CHANGEDATA_ERROR = -13,
      MXBUSINESS_ERROR = -11,
      MXSCHEDULER_ERROR = -12,
      ERROR = -1,
      OK = 0,
      WARNING = 5
    }

    /// <summary>
    /// Runs the whole import once per entry from setupPeerList and returns returnCode as the exit
    /// code; if the command line fails to parse, no instance is processed.
    /// </summary>
    private static int Main(string[] args)
    {
      if (ParseCommandLine(args))
      {
        var directort = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
        // Translation tables are loaded from a Language folder next to the executable.
        Translate.Initialise(Path.Combine(directort, "Language"), "English");

        EntityFrameworkResources.ResourceResolver.Register();
        Database.Common.Init();
        MXSettings.RefreshSettings();

        Dictionary<string, string> instanceList = setupPeerList();

        foreach (KeyValuePair<string, string> currentInstance in instanceList)
        {
          currentPeerShortName = currentInstance.Key;
          currentPeerLongName = currentInstance.Value;

          Console.Out.WriteLine("Processing instance ({0})", currentPeerLongName);

          // lockProject returns true whenever a project folder exists, even if another process
          // holds the lock; in that case databaseDirectMode is false and changes go through the
          // CHANGES table.
          if (lockProject())
          {
            try
            {
              openDatabase();
              setupProxies();

              // parseFiles runs even with -v so validation output is produced; records and
              // augmentation actions are cleared per instance.
              bool validated = parseFiles();

              if (!options.ValidateOnly)
              {
                // Without -s, rows that passed validation are still applied even when other rows
                // or files failed.
                if (validated || !options.StopOnErrors)
                {
                  if (applyChanges())
                  {
                    // With -d the run stops after applying; changes are accepted only when sending
                    // succeeded, because sendChanges short-circuits acceptChanges.
                    if (!options.DontSendChanges && sendChanges())
                    {
                      acceptChanges();
                    }
                  }
                  else
                  {
                    returnCode = RETURN_CODES.ERROR;
                  }
                }
                else
                {
                  returnCode = RETURN_CODES.ERROR;
                }
              }
              else if (!validated)
              {
                // With -v, a failed validation turns the WARNING already set by parseFiles into
                // ERROR.
                returnCode = RETURN_CODES.ERROR;
              }
            }
            finally
            {
              // Runs even if opening the database or a proxy call throws, so the lock file is
              // released before the exception leaves Main.
              unlockProject();
            }
          }
          else
          {
            // A missing project sets WARNING only when no other result has been recorded, so an
            // earlier ERROR from another instance is kept.
            if (returnCode == RETURN_CODES.OK)
            {
              returnCode = RETURN_CODES.WARNING;
            }
          }
        }
      }

      return (int) returnCode;
    }

    /// <summary>
    /// Maps the flags onto Options; -f is required and takes one or more files. On a parse error it
    /// prints usage and returns false.
    /// </summary>
    private static bool ParseCommandLine(string[] args)
    {
      FluentCommandLineParser<Options> fclp = new FluentCommandLineParser<Options>();
      fclp.Setup(arg => arg.ValidateOnly).As('v', "validateonly").SetDefault(false);
      fclp.Setup(arg => arg.DontSendChanges).As('d', "dontsend").SetDefault(false);
      fclp.Setup(arg => arg.StopOnErrors).As('s', "stoponerrors").SetDefault(false);
      fclp.Setup(arg => arg.CommitIfDifferent).As('c', "commitifdifferent").SetDefault(false);
      fclp.Setup(arg => arg.AugmentationFile).As('a', "augmentationfile");
      fclp.Setup(arg => arg.Files).As('f', "files").Required();

      if (fclp.Parse(args).HasErrors)
      {
        Console.Out.WriteLine("{0} [-v] [-d] [-s] [-a FILE] -f FILE [FILE...]\n" +
                              "  -v\tOnly validate the file(s)\n" +
                              "  -d\tApply changes to MXBusiness but not send the changes to the scales\n" +
                              "  -s\tIf errors are detected during validation, no changes will be made\n" +
                              "  -c\tMark record as changed only if the values are different\n" +
                              "  -a\tAugmentation file\n" +
                              "Copyright DormeTo : Version {1}",
          AppDomain.CurrentDomain.FriendlyName,
          Assembly.GetExecutingAssembly().GetName().Version.ToString());

        return false;
      }

      options = fclp.Object;

      return true;
    }

    /// <summary>
    /// Keys are short instance names and values are long ones; in peer mode every peer, including
    /// this one, is processed, otherwise only the local instance.
    /// </summary>
    private static Dictionary<string, string> setupPeerList()
    {
      if (MXSettings.App_IsPeer)
      {
        return PeerManagement.PeersIncludingSelf;
      }

      return new Dictionary<string, string> { { IniFile.GetShortInstanceName(), IniFile.GetLongInstanceName() } };
    }

    /// <summary>
    /// Finds the current peer's project folder and tries to take its lock. Returns false only when
    /// no project folder exists; a lock held elsewhere still returns true, with databaseDirectMode
    /// false.
    /// </summary>
    private static bool lockProject()
    {
      // Locate project folder (for the current peer)
      string personalityFolder = Path.Combine(IniFile.GetAppDataFolderWithoutInstanceName(), currentPeerLongName, "Project");

      projectFolder = "";

      if (Directory.Exists(personalityFolder))
      {
        // Project folders are matched by name prefix, and the first one GetDirectories returns is
        // used.
        var directories = new DirectoryInfo(personalityFolder).GetDirectories("MXBusiness - *");

        if (directories.Count() > 0)
        {
          projectFolder = directories[0].FullName;

          if (directories.Count() > 1)
          {
            Console.Out.WriteLine("Multiple projects folder found, using folder ({0})", projectFolder);
            returnCode = RETURN_CODES.WARNING;
          }

          var lockFilePath = Path.Combine(projectFolder, "Project.xml.lock");

          try
          {
            // CreateNew throws IOException if the lock file already exists, which is how an
            // existing holder is detected; FileShare.None keeps the file exclusive, and
            // DeleteOnClose removes it when unlockProject closes the stream.
            lockFile = new FileStream(lockFilePath, FileMode.CreateNew, FileAccess.ReadWrite, FileShare.None, 1, FileOptions.DeleteOnClose);

            databaseDirectMode = true;

            Console.Out.WriteLine("Database locked");
          }
          catch (IOException)
          {
            databaseDirectMode = false;

            Console.Out.WriteLine("Database is already locked");
          }

          return true;
        }

        Console.Error.WriteLine("No project found");
      }
      else
      {
        Console.Error.WriteLine("No project found");
      }

      return false;
    }

    /// <summary>
    /// Closes the lock only when this process created it, so a lock owned by another process is
    /// left in place.
    /// </summary>
    private static void unlockProject()
    {
      if (databaseDirectMode)
      {
        lockFile.Close();

        Console.Out.WriteLine("Database unlocked");
      }
    }

    private static void openDatabase()
    {
      Console.Out.WriteLine("Opening database");

      // Loads the project's Database.xml and sets ImportMode, so later record edits are made in
      // import mode.
      db = new MXDatabase(Path.Combine(projectFolder, "Data", "Database", "Database.xml"), false, projectFolder);
      db.ImportMode = true;
    }

    private static void setupProxies()
    {
      mxbProxy = new MXBusinessProxy(currentPeerLongName);
      mxsProxy = new MXSchedulerProxy(currentPeerLongName);
    }

    /// <summary>
    /// Reads the augmentation file, then every input file into records, after clearing the previous
    /// instance's records. Any failure sets WARNING and makes the result false, but the remaining
    /// files are still parsed.
    /// </summary>
    private static bool parseFiles()
    {
      bool validated = true;

      validated = parseAugmentationFile();

      records.Clear();

      foreach (var filename in options.Files)
      {
        validated &= parseFile(filename);
      }

      if (!validated)
      {
        returnCode = RETURN_CODES.WARNING;
      }

      return validated;
    }

    /// <summary>
    /// Each non-blank line not starting with # is tried as a copy, then a set, then an if action,
    /// and the first parser that returns non-null wins. A bad line or an unreadable file is
    /// reported and makes the result false, while the lines that did parse are kept.
    /// </summary>
    private static bool parseAugmentationFile()
    {
      bool validated = true;

      actions.Clear();

      if (options.AugmentationFile != null)
      {
        Console.Out.WriteLine("Parsing augmentation file ({0})", options.AugmentationFile);

        try
        {
          foreach (var line in File.ReadAllLines(options.AugmentationFile))
          {
            var trimmedLine = line.Trim();

            if (trimmedLine.Length > 0 && !trimmedLine.StartsWith("#"))
            {
              try
              {
                Augmentation.Action action = CopyAction.Parse(trimmedLine);

                if (action == null)
                {
                  action = SetAction.Parse(trimmedLine);
                }

                if (action == null)
                {
                  action = IfAction.Parse(trimmedLine);
                }

                if (action == null)
                {
                  throw new ParseException(string.Format("Invalid syntax in ({0})", line));
                }

                actions.Add(action);
              }
              catch (ParseException pe)
              {
                Console.Error.WriteLine(pe.Message);
                validated = false;
              }
            }
          }
        }
        catch (Exception ex)
        {
          Console.Error.WriteLine("Failed to read Augmentation File ({0}) : {1}", options.AugmentationFile, ex.Message);
          validated = false;
        }
      }

      return validated;
    }

    /// <summary>
    /// Validates one CSV and appends its accepted rows to records. The file extension selects a
    /// Command naming the target table and action, and the first row supplies the column short
    /// names. Returns false if anything in the file failed, though valid rows are still queued.
    /// </summary>
    private static bool parseFile(string filename)
    {
      Console.Out.WriteLine("Processing file ({0})", filename);

      if (!File.Exists(filename))
      {
        Console.Error.WriteLine("File ({0}) does not exist", filename);
        return false;
      }

      Command command = Commands.GetCommand(filename);

      if (command == null)
      {
        Console.Error.WriteLine("Unsupported file extension ({0})", filename);
        return false;
      }

      MXTable table = db.GetTableByShortName(command.Table);

      if (table == null)
      {
        Console.Error.WriteLine("Table ({0}) doesn't exist", command.Table);
        return false;
      }

      // TextFieldParser handles quoted fields, and only commas act as delimiters.
      TextFieldParser csvReader = new TextFieldParser(filename);

      csvReader.TextFieldType = FieldType.Delimited;
      csvReader.SetDelimiters(",");

      string[] headers = csvReader.ReadFields();

      bool errorsOccurred = false;

      while (!csvReader.EndOfData)
      {
        // Read before ReadFields, so messages report the line where this row starts.
        var lineNumber = csvReader.LineNumber;
        // Band chosen by this row's BAND field; 0 means there was no BAND field or it was
        // rejected.
        int bandId = 0;

        string[] fields = csvReader.ReadFields();

        // Rows with a different field count from the header are skipped entirely.
        if (fields.Length != headers.Length)
        {
          Console.Error.WriteLine("Skipping line ({0}) because it does not contains the correct number of fields", lineNumber);
          errorsOccurred = true;

          continue;
        }

        Record record = new Record(command.Table, command.Action);

        for (var index = 0; index < headers.Count(); index++)
        {
          // Columns with an empty header are ignored.
          if (headers[index] != "")
          {
            record.AddOrUpdateField(headers[index], fields[index]); 
          }
        }

        // Actions see, and can change, the raw CSV values before any validation.
        foreach (var action in actions)
        {
          action.Run(record);
        }

        // Do some validation
        var errorText = "";
        var validated = true;
        
        // Check all fields are valid
        foreach (var indexShortname in record.Fields.Keys.ToList())
        {
          // The loop walks a ToList snapshot of the keys because it writes normalised values back
          // into this same dictionary.
          var field = record.GetField(indexShortname);

          MXColumn column = table.GetColumn(indexShortname);

          // Fields that name a table column are normalised by type, validated, and stored back in
          // normalised form.
          if (column != null)  // Validate the field
          {
            try
            {
              var value = field;

              switch (column.DrifaceType)
              {
                // MIXED NUMBER
                case MXColumn.DrifaceTypeEnum.Value:
                  // Values are parsed in the current culture, and a value with no decimal
                  // separator is read as minor units. In a culture with a dot separator and 2
                  // currency digits, "1234" becomes 1234 / 100 = 12.34, while "12.50" stays 12.50.
                  // A comma separator is then replaced by a dot, so "12,34" is passed on as
                  // "12.34".
                  value = Convert.ToDecimal(value).ToString();

                  if (!value.Contains(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                  {
                    value = (Convert.ToDecimal(value) / (decimal) Math.Pow(10, CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalDigits)).ToString();
                  }

                  if (CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator == "," && value.Contains(","))
                  {
                    value = value.Replace(',', '.');
                  }

                  break;

                // ABML
                case MXColumn.DrifaceTypeEnum.Text:
                  // Each escape character followed by <...> is rewritten by ConvertABML into a
                  // visible escape symbol with entity-encoded angle brackets, keeping the text
                  // between them.
                  var r = new Regex("\u001B<(.+?)>");
                  value = r.Replace(value, ConvertABML);

                  break;
              }

              // ValidateValue fills errorText on failure, and a failed field marks the row invalid
              // so it is not queued.
              if (column.ValidateValue(value, ref errorText))
              {
                record.AddOrUpdateField(indexShortname, value);
              }
              else
              {
                errorsOccurred = true;
                validated = false;

                Console.Error.WriteLine("Field ({0}) failed validation on line ({1}) : {2}", indexShortname, lineNumber, errorText);
              }
            }
            catch (FormatException fe)
            {
              // Raised by Convert.ToDecimal when a Value field holds non-numeric text.
              errorsOccurred = true;
              validated = false;

              Console.Error.WriteLine("Field ({0}) failed validation on line ({1}) : {2}", indexShortname, lineNumber, fe.Message);
            }

            continue;
          }

          // BAND has no column in the target table. It must be a valid PLUBAND BANDID value and
          // exist in the band table, and it then selects the band for the PLUBAND record built
          // below.
          if (indexShortname == BAND) // Not a table field so special case validation
          {
            MXTable bandTable = db.GetTableByShortName("PLUBAND");
            MXColumn bandIdColumn = bandTable.GetColumn("BANDID");

            if (bandIdColumn.ValidateValue(field, ref errorText))
            {
              DataTable bandsTable = db.GetBandTable();
              // Looks up a filter such as "[Band ID] = 3" in the band table; a band that is not
              // found rejects the row.
              if (bandsTable.Select(string.Format("[{0}] = {1}", "Band ID", field)).FirstOrDefault() != null)
              {
                bandId = Convert.ToInt32(field);
              }
              else
              {
                errorsOccurred = true;
                validated = false;

                Console.Error.WriteLine("Skipping line ({0}) because band ({1}) doesn't exist", lineNumber, field);
              }
            }
            else
            {
              errorsOccurred = true;
              validated = false;

              Console.Error.WriteLine("Skipping line ({0}) because field ({1}) failed validation : {2}", lineNumber, indexShortname, errorText);
            }

            continue;
          }

          // Any other unknown field fails the file but leaves validated true, unlike the cases
          // above, so the row is still queued with that field.
          errorsOccurred = true;
          Console.Error.WriteLine("Invalid field ({0}) found on line ({1})", indexShortname, lineNumber);
        }

        // Check all indexes are valid
        foreach (var indexShortname in table.IndexShortNames)
        {
          // Every index field must be present, and where its column names a parent table, the
          // value must match a row there; the first failure rejects the row.
          if (!record.Fields.ContainsKey(indexShortname))
          {
            Console.Error.WriteLine("Skipping line ({0}) because index field ({1}) is missing", lineNumber, indexShortname);
            errorsOccurred = true;
            validated = false;

            break;
          }

          MXColumn indexColumn = table.GetColumn(indexShortname);
          MXTable parentTable = db.GetTableByShortName(indexColumn.ParentTable);

          if (parentTable != null)
          {
            // Numeric keys are compared without leading zeros, so "007" matches a parent id of 7.
            var value = IsNumeric(indexColumn) ? TrimLeadingZeros(record.Fields[indexShortname]) : record.Fields[indexShortname];

            DataRow parent = parentTable.Rows.Cast<DataRow>().Where(r => r[parentTable.GetColumnLongName(indexShortname)].ToString() == value).FirstOrDefault();

            if (parent == null)
            {
              Console.Error.WriteLine("Skipping line ({0}) because index field ({1}) references an unknown parent id ({2})", lineNumber, indexShortname, record.Fields[indexShortname]);
              errorsOccurred = true;
              validated = false;
              break;
            }
          }
        }

        // Add PLUInBand for each PLU in each band
        if (validated)
        {
          // Only fully valid rows reach here. PLU rows are split or redirected by action and band,
          // and PLU rows with any other action are not queued; rows for other tables are queued as
          // parsed.
          if (record.Table == PLU)
          {
            // An update becomes a PLU record without band fields plus a PLUBAND record for bandId,
            // which is 0 when no BAND was given; with -c each is queued only if it differs from
            // what is stored.
            if (record.Action == "UPDATE")
            {
              Record pluRecord = getPLURecord(record);
              if (!options.CommitIfDifferent || (options.CommitIfDifferent && IsRecordDifferent(pluRecord)))
              {
                records.Add(pluRecord);
              }

              Record pluInbandRecord = getUpdatePluInBandRecord(record, bandId);

              if (!options.CommitIfDifferent || (options.CommitIfDifferent && IsRecordDifferent(pluInbandRecord)))
              {
                records.Add(pluInbandRecord);
              }
            }
            else if (record.Action == "DELETE")
            {
              // A delete with no band marks the whole PLU deleted through _CF; with a band it
              // becomes a PLUBAND update that resets that band's values.
              if (bandId == 0)
              {
                record.AddOrUpdateField("_CF", ((int)Database.ChangeFlags.Deleted).ToString());
                records.Add(record);
              }
              else
              {
                Record pluInBandRecord = getDeletePluInBandRecord(record, bandId);
                pluInBandRecord.AddOrUpdateField("_CF", ((int)Database.ChangeFlags.NewChanged).ToString());
                records.Add(pluInBandRecord);
              }
            }
          }
          else
          {
            records.Add(record);
          }
        }
      }

      if (errorsOccurred)
      {
        return false;
      }

      return true;
    }

    /// <summary>
    /// Copies the row without BAND and PLUBAND_FIELDS, and adds _CF as NewChanged, _TS as the
    /// current local time and an empty _FORCE. A _CF already present in the row replaces the
    /// default, because the row's fields are copied afterwards.
    /// </summary>
    private static Record getPLURecord(Record record)
    {
      Record pluRecord = new Record(record.Table, record.Action);

      pluRecord.AddOrUpdateField("_CF", ((int)Database.ChangeFlags.NewChanged).ToString());
      pluRecord.AddOrUpdateField("_TS", DateTime.Now.ToString());
      pluRecord.AddOrUpdateField("_FORCE", "");

      foreach (var indexShortName in record.Fields.Keys)
      {
        if (!indexShortName.Equals(BAND) && !PLUBAND_FIELDS.Contains(indexShortName))
        {
          pluRecord.AddOrUpdateField(indexShortName, record.Fields[indexShortName]);
        }
      }

      return pluRecord;
    }

    /// <summary>
    /// Builds the PLUBAND record for bandId from the row's band fields, PLU and DID; a _CF in the
    /// row replaces NewChanged because it is copied last.
    /// </summary>
    private static Record getUpdatePluInBandRecord(Record record, int bandId)
    {
      Record bandPLURecord = new Record("PLUBAND", record.Action);

      bandPLURecord.AddOrUpdateField("_CF", ((int)Database.ChangeFlags.NewChanged).ToString());
      bandPLURecord.AddOrUpdateField("_TS", DateTime.Now.ToString());
      bandPLURecord.AddOrUpdateField("_FORCE", "");

      bandPLURecord.AddOrUpdateField("BANDID", bandId.ToString());

      foreach (var indexShortName in record.Fields.Keys)
      {
        if (PLUBAND_FIELDS.Contains(indexShortName) || indexShortName == PLU || indexShortName == DID || indexShortName == "_CF")
        {
          bandPLURecord.AddOrUpdateField(indexShortName, record.Fields[indexShortName]);
        }
      }

      return bandPLURecord;
    }

    /// <summary>
    /// Builds a PLUBAND update for the given band whose PLUBAND_FIELDS are copied from the PLU's
    /// band 0 row in the PLU-in-band table, or set to "0" if that row does not exist.
    /// </summary>
    private static Record getDeletePluInBandRecord(Record record, int bandId)
    {
      var PLUInBand = db.GetPLUInBandTable();

      var bandIDColName = PLUInBand.GetColumnLongName(DID);
      var pluColName = PLUInBand.GetColumnLongName(PLU);

      Record pluInBandRecord = new Record("PLUBAND", "UPDATE");
      pluInBandRecord.AddOrUpdateField("_CF", ((int)Database.ChangeFlags.NewChanged).ToString());

      pluInBandRecord.AddOrUpdateField("BANDID", bandId.ToString());
      pluInBandRecord.AddOrUpdateField(DID, record.GetField(DID));
      pluInBandRecord.AddOrUpdateField(PLU, record.GetField(PLU));

      // For DID 1 and PLU 25, the filter reads "[<DID column>] = 1 AND [<PLU column>] = 25 AND
      // [Band ID] = 0".
      DataRow row = PLUInBand.Select(string.Format("[{0}] = {1} AND [{2}] = {3} AND [{4}] = {5}", bandIDColName, record.GetField(DID), pluColName, record.GetField(PLU), "Band ID", 0)).FirstOrDefault();

      if (row != null)
      {
        foreach (var fieldName in PLUBAND_FIELDS)
        {
          var columnLongName = PLUInBand.GetColumnLongName(fieldName);

          pluInBandRecord.AddOrUpdateField(fieldName, row[columnLongName].ToString());
        } 
      }
      else
      {
        foreach (var fieldName in PLUBAND_FIELDS)
        {
          pluInBandRecord.AddOrUpdateField(fieldName, "0");
        } 
      }

      return pluInBandRecord;
    }

    /// <summary>
    /// Marks every record with _FORCE "1", then applies them. Without the lock, records are
    /// serialized into the CHANGES table in one transaction and mxbProxy imports them; with the
    /// lock, they are written straight into db. Returns false with a step-specific code on a SQL or
    /// proxy failure; an empty list is only logged.
    /// </summary>
    private static bool applyChanges()
    {
      if (records.Count > 0)
      {
        foreach (var record in records)
        {
          record.AddOrUpdateField("_FORCE", "1");
        }

        if (!databaseDirectMode)
        {
          Console.Out.WriteLine("Creating ChangeData records");

          try
          {
            using (SqlConnection connection = new SqlConnection(changeDataConnection))
            {
              connection.Open();

              // All inserts commit together; a SqlException before Commit disposes the transaction
              // uncommitted, so no rows from this run remain in CHANGES.
              using (SqlTransaction trans = connection.BeginTransaction())
              {
                foreach (var record in records)
                {
                  ChangeDataRow cdr = new ChangeDataRow();

                  cdr.TableName = record.Table;

                  foreach (var field in record.Fields)
                  {
                    cdr.Columns.Add(new ChangeDataColumn(null, field.Value, field.Key));
                  }

                  writeRecordToChangeDataDB(connection, trans, cdr, record.Table);
                }

                trans.Commit();
              }
            }
          }
          catch (SqlException ex)
          {
            Console.Error.WriteLine("An error occured using ChangeData : {0}", ex.Message);
            returnCode = RETURN_CODES.CHANGEDATA_ERROR;
            return false;
          }
          finally
          {
            // db is closed whether or not the SQL work succeeded, and the proxy import below runs
            // only after a successful commit.
            db.Close(false);
          }

          try
          {
            mxbProxy.ImportChangeDataAndSave();

            Console.Out.WriteLine("Changes applied direct to MXBusiness");
          }
          catch (ProxyException proxyEx)
          {
            Console.Error.WriteLine(proxyEx.Message);
            returnCode = RETURN_CODES.MXBUSINESS_ERROR;
            return false;
          }
        }
        else
        {
          // UPDATE rows go through AddRecord and DELETE rows through
          // MarkRecordAsDeletedFromNameValuePairs; rows with any other action are skipped.
          db.ImportMode = true;

          foreach (var record in records)
          {
            var nvps = new Dictionary<string, object>();

            foreach (var field in record.Fields)
            {
              nvps.Add(field.Key, field.Value);
            }

            MXTable table = db.GetTableByShortName(record.Table);

            if (record.Action == "UPDATE")
            {
              table.AddRecord(nvps, null, false, false);
            }
            else if (record.Action == "DELETE")
            {
              table.MarkRecordAsDeletedFromNameValuePairs(nvps);
            }
          }

          db.ImportMode = false;
          db.Close(true);

          Console.Out.WriteLine("Changes applied direct to database");
        }
      }
      else
      {
        Console.Out.WriteLine("No changes found");
      }

      return true;
    }

    /// <summary>
    /// Serializes the change row and inserts it under the current peer's short name, turning null
    /// names into DBNull. CLOB is typed Binary and sized to the payload length. Returns the SQL
    /// text.
    /// </summary>
    private static string writeRecordToChangeDataDB(SqlConnection connection, SqlTransaction trans, ChangeDataRow CDR, string shortTableName)
    {
      var sql = STR_INSERT_SQL;

      using (SqlCommand command = new SqlCommand(sql, connection, trans))
      {
        byte[] rtbData = GalleNix.Common.SerializeObject(CDR);

        command.Parameters.AddWithValue("@INSTANCE", (object) currentPeerShortName ?? DBNull.Value);
        command.Parameters.AddWithValue("@TABLE_NAME", (object) shortTableName ?? DBNull.Value);
        command.Parameters.Add("@CLOB", System.Data.SqlDbType.Binary, rtbData.Length).Value = rtbData;
        command.ExecuteNonQuery();
      }

      return sql;
    }

    /// <summary>
    /// Asks mxsProxy to send changes only when records exist; its result decides whether
    /// acceptChanges runs.
    /// </summary>
    private static bool sendChanges()
    {
      if (records.Count > 0)
      {
        try
        {
          return mxsProxy.SendChanges().Value;
        }
        catch (ProxyException proxyEx)
        {
          Console.Error.WriteLine(proxyEx.Message);
          returnCode = RETURN_CODES.MXSCHEDULER_ERROR;

          return false;
        }
      }

      return true;
    }

    /// <summary>
    /// Accepts through mxsProxy when this process holds the lock and through mxbProxy otherwise,
    /// and on failure records the error code of the proxy that was used.
    /// </summary>
    private static bool acceptChanges()
    {
      if (records.Count > 0)
      {
        try
        {
          if (databaseDirectMode)
          {
            mxsProxy.AcceptChangesAndSave();
          }
          else
          {
            mxbProxy.AcceptChangesAndSave();
          }

          Console.Out.WriteLine("Changes accepted");
        }
        catch (ProxyException proxyEx)
        {
          Console.Error.WriteLine(proxyEx.Message);

          if (databaseDirectMode)
          {
            returnCode = RETURN_CODES.MXSCHEDULER_ERROR;
          }
          else
          {
            returnCode = RETURN_CODES.MXBUSINESS_ERROR;
          }

          return false;
        }
      }

      return true;
    }

    /// <summary>
    /// Returns true when no stored row matches the record's index values, or when any mapped field
    /// differs from the stored value. Index values are keyed by long column name for FindRow, and
    /// incoming numeric values are trimmed of leading zeros. For example, a stored 5 and an
    /// incoming "005" compare equal, so -c drops the unchanged row.
    /// </summary>
    private static bool IsRecordDifferent(Record record)
    {
      MXTable table = db.GetTableByShortName(record.Table);
      Dictionary<string, string> indexValues = new Dictionary<string, string>();

      foreach (var column in table.IndexShortNames)
      {
        string value = record.GetField(column);

        if (value != null)
        {
          string longColumn = table.GetColumnLongName(column);
          MXColumn c = (MXColumn) table.Columns[longColumn];

          if (IsNumeric(c))
          {
            value = TrimLeadingZeros(value);
          }

          indexValues.Add(longColumn, value);
        }
      }

      DataRow originalRow = table.FindRow(indexValues);

      if (originalRow != null)
      {
        foreach (var field in record.Fields)
        {
          string columnName = table.GetColumnLongName(field.Key);

          // Fields for which GetColumnLongName returns null are skipped, as are the _CF, _TS and
          // _FORCE bookkeeping fields.
          if (columnName != null && !columnName.Equals("_CF") && !columnName.Equals("_TS") && !columnName.Equals("_FORCE"))
          {
            MXColumn column = (MXColumn) table.Columns[columnName];

            var original = originalRow[columnName].ToString();
            var fromScales = field.Value;

            if (IsNumeric(column))
            {
              fromScales = TrimLeadingZeros(fromScales);
            }

            if (!original.Equals(fromScales))
            {
              return true;
            }
          }
        }
      }
      else
      {
        return true;
      }

      return false;
    }

    /// <summary>
    /// Flag, Value and Numeric columns count as numeric for leading-zero trimming.
    /// </summary>
    private static bool IsNumeric(MXColumn column)
    {
      switch (column.DrifaceType)
      {
        case MXColumn.DrifaceTypeEnum.Flag:
        case MXColumn.DrifaceTypeEnum.Value:
        case MXColumn.DrifaceTypeEnum.Numeric:
          return true;

        default:
          return false;
      }
    }

    /// <summary>
    /// "007" gives "7"; "000" trims to "" and PadLeft restores it to "0", and an empty string also
    /// gives "0".
    /// </summary>
    private static string TrimLeadingZeros(string value)
    {
      return value.TrimStart('0').PadLeft(1, '0');
    }

    /// <summary>
    /// Match evaluator for escape sequences in Text fields; it keeps group 1, the text between the
    /// angle brackets.
    /// </summary>
    private static string ConvertABML(Match m)
    {
      return string.Format("␛&lt;{0}&gt;", m.Groups[1].Value);
    }
  }
}
