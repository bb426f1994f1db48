/*
 * Loads the keyboard lookup tables from XML. The dynamic tables file is tried first and the static
 * one is used only when the dynamic file fails to load. GetTable and ReLoadTableFiles both go
 * through LoadTablesFile, which asks a shared buffered loader for the result keyed by file name
 * and parses with PrivateLoadTablesFile when that loader calls for it. Once the dynamic file
 * loads, a single file system watcher is attached to its folder. Its handler compares an MD5 hash
 * of the dynamic file with the last one seen, and on a real change reloads under a static lock on
 * a thread pool thread, then raises TablesReloaded.
 */
using System;
using System.Xml;
using System.IO;
using System.Globalization;
using System.Threading;
using System.Security.Cryptography;

using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL
{
    /// <summary>
    /// Collection of Keyboard Tables
    /// </summary>
    internal class Tables : AbstractCollection<Table>
    {
        #region Private Members
        /// <summary>
        /// Full resolved paths. Watcher events are compared against them with an ordinal,
        /// case-insensitive match, while LoadTablesFile is given only the bare file names.
        /// </summary>
        private static String dynamicFileName = Utils.GetFile(PathDir.TABLES, "dynamic_tables.xml");
        private static String staticFileName = Utils.GetFile(PathDir.TABLES, "static_tables.xml");
        /// <summary>
        /// Hex string of the last MD5 seen for the dynamic file. It is empty before the first check
        /// and after the file was found missing.
        /// </summary>
        private static String lastHash = String.Empty;
        private static MD5 hashGenerator = MD5.Create();
        /// <summary>
        /// Created once by AttachFileSystemWatcher and set back to null by DetachWatcher. A null
        /// value is what lets a later successful reload attach a new watcher.
        /// </summary>
        public static FileSystemWatcher m_fileWatcher;
        #endregion

        #region Public methods
        /// <summary>
        /// Add a new Table to the Tables collection
        /// </summary>
        /// <param name="name">The name of the table</param>
        public Table AddTable(String name)
        {
            // The table is built before the add, so it must be disposed if Add rejects it with
            // KDException. In that case the table already held under this name is returned, so a
            // repeated table element in the XML adds its items to the first table of that name.
            Table t = new Table(name);

            try
            {
                Add(t);
            }
            catch (KDException)
            {
                t.Dispose();
                KDLogger.WriteEntry("A table with name '" + name + "' already exists, using previous one.");
                return LookUp(name, StringComparison.CurrentCulture);
            }

            return t;
        }

        /// <summary>
        /// Perform a lookup in Table for the given tablename
        /// </summary>
        /// <param name="tableName">table name to search for</param>
        /// <returns>The table object</returns>
        public static Table GetTable(String tableName)
        {
            // The static file is consulted only when the dynamic file fails to load, not when the
            // dynamic file lacks the table. Returns null when neither file loads or when no table
            // matches the name, which is compared case-insensitively in the current culture.
            LoadResult<Tables> dynamicKBDResult;
            Table dynamicKBD = null;

            // Load dynamic tables into _loadedTables
            dynamicKBDResult = LoadTablesFile("dynamic_tables.xml");
            if (!dynamicKBDResult.Success)
            {
                LoadResult<Tables> staticKBDResult;
                staticKBDResult = LoadTablesFile("static_tables.xml");
                if (staticKBDResult.Success)
                {
                    dynamicKBD = staticKBDResult.ReturnObject.LookUp(tableName, StringComparison.CurrentCultureIgnoreCase);
                }
            }
            else
            {
                dynamicKBD = dynamicKBDResult.ReturnObject.LookUp(tableName, StringComparison.CurrentCultureIgnoreCase);
            }

            return dynamicKBD;
        }


        /// <summary>
        /// Triggered when all tables are reloaded
        /// </summary>
        public static event EventHandler TablesReloaded;



        /// <summary>
        /// Runs under lockObj so that a watcher-triggered reload and a direct call cannot
        /// interleave. ClearAll(true) empties the buffered loader first, so the following loads
        /// parse the files again. The static result is only cached here, and the watcher is
        /// attached only when the dynamic file loaded.
        /// </summary>
        public static void ReLoadTableFiles()
        {
            lock (lockObj)
            {
                LoadResult<Tables> dynamicKBD;
                // Detach existing loaded tables so that they reload
                _loadedTables.ClearAll(true);

                // Load dynamic tables from Dynamic_Tables.xml
                dynamicKBD = LoadTablesFile("dynamic_tables.xml");

                // If dynamic tables could not be loaded then load tables from Static_Tables.xml
                if (!dynamicKBD.Success)
                {
                    LoadTablesFile("static_tables.xml");
                }
                else
                {
                    AttachFileSystemWatcher(dynamicFileName);
                }
            }
        }



        private static object lockObj = new Object();

        /// <summary>
        /// Returns without a watcher when the path is null or the file does not exist, and does
        /// nothing if a watcher already exists.
        /// </summary>
        private static void AttachFileSystemWatcher(String fileName)
        {
            if(fileName == null) { return; }
            if (!File.Exists(fileName)) { return; }

            if (m_fileWatcher == null)
            {
                // Primes lastHash with the current file's hash, so the first Changed event for
                // unchanged content is ignored.
                IsFileChanged();

                m_fileWatcher = new FileSystemWatcher();
                m_fileWatcher.Path = Directory.GetParent(fileName).FullName;
                // Every XML file in the folder raises events, including the static file. The
                // handler filters them by path and by hash.
                m_fileWatcher.Filter = "*.xml";
                m_fileWatcher.Changed += new FileSystemEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.Renamed += new RenamedEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.Deleted += new FileSystemEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.Created += new FileSystemEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.EnableRaisingEvents = true;
            }
        }

        public static void DetachWatcher()
        {
            if (m_fileWatcher != null)
            {
                m_fileWatcher.Changed -= new FileSystemEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.Renamed -= new RenamedEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.Deleted -= new FileSystemEventHandler(m_fileWatcher_Changed);
                m_fileWatcher.Created -= new FileSystemEventHandler(m_fileWatcher_Changed);
                m_fileWatcher = null;
            }
        }

        /// <summary>
        /// A missing file counts as a change and clears lastHash. Each hash byte is written with
        /// "x" and no padding, so 0x0A becomes "a". The string is compared only with earlier
        /// strings built the same way. lastHash is updated on both outcomes. Reading the file can
        /// throw while it is still being written, and the caller retries.
        /// </summary>
        private static bool IsFileChanged()
        {
            if (!File.Exists(dynamicFileName))
            {
                lastHash = String.Empty;
                return true;
            }
            Byte[] xmlFileBytes = File.ReadAllBytes(dynamicFileName);
            Byte[] hash = hashGenerator.ComputeHash(xmlFileBytes);
            String fileHash = String.Empty;
            foreach (Byte item in hash)
            {
                fileHash += item.ToString("x");
            }

            if (!fileHash.Equals(lastHash,StringComparison.OrdinalIgnoreCase))
            {
                lastHash = fileHash;
                return true;
            }

            lastHash = fileHash;
            return false;
        }

        /// <summary>
        /// Changed and Renamed events are hash-checked against the dynamic file, whatever file
        /// raised them. A change to another XML file therefore leads to a reload only if the
        /// dynamic file's content also differs.
        /// </summary>
        private static void m_fileWatcher_Changed(object sender, FileSystemEventArgs e)
        {
            bool done = false;
            int retry = 5;

            // Captures done and retry from the handler and resets them, because the hash-check
            // loop below uses the same variables first.
            Action asyncMethod = new Action(delegate()
            {
                done = false;
                for (retry = 5; !done; )
                {
                    try
                    {
                        ReLoadTableFiles();
                        done = true;
                    }
                    catch (Exception)
                    {
                        // Starting at 5, the fifth failure brings retry to 0. That gives five
                        // attempts with four one-second sleeps, after which it gives up without
                        // raising TablesReloaded.
                        if (--retry == 0)
                        {
                            break;
                        }
                        Thread.Sleep(1000);
                        continue;
                    }

                    // Raised only after a successful reload, with a null sender.
                    if (TablesReloaded != null)
                        TablesReloaded(null, EventArgs.Empty);
                    break;
                }
            });


            // For Changed or Renamed, up to five tries one second apart are made to hash the file.
            // The handler returns if the content is unchanged or if every try throws.
            if (e.ChangeType != WatcherChangeTypes.Deleted && e.ChangeType != WatcherChangeTypes.Created)
            {
                done = false;
                retry = 5;
                do
                {    
                    try
                    {
                        // Has the table file actually changed?
                        if (IsFileChanged())
                        {
                            done = true;
                        }
                        else
                        {
                            return;
                        }
                    }
                    catch (Exception)
                    {
                        if (--retry == 0)
                        {
                            return;
                        }
                        Thread.Sleep(1000);
                        continue;
                    }
                }
                while (!done);

            }
            else
            {
                // Created and Deleted events go on only for the dynamic file itself. A deleted
                // dynamic file makes the reload fall back to the static file.
                if (!e.FullPath.Equals(dynamicFileName, StringComparison.OrdinalIgnoreCase)) { return; }
            }


            // Events for the static file never trigger a reload.
            if (e.FullPath.Equals(staticFileName, StringComparison.OrdinalIgnoreCase)) { return; }

            // The reload and its retries run on a thread pool thread. TablesReloaded is therefore
            // raised off the watcher's thread.
            ThreadPool.QueueUserWorkItem(new WaitCallback(delegate { asyncMethod(); }));
        }



        /// <summary>
        /// Keyed by bare file name such as "dynamic_tables.xml". It is shared by GetTable and
        /// ReLoadTableFiles and emptied only by ReLoadTableFiles.
        /// </summary>
        private static readonly BufferedLoader<String, LoadResult<Tables>> _loadedTables = new BufferedLoader<string, LoadResult<Tables>>();

        /// <summary>
        /// Unwraps the loader's outer result. A failure there becomes a failed
        /// LoadResult&lt;Tables&gt; that carries the loader's message.
        /// </summary>
        private static LoadResult<Tables> LoadTablesFile(String filename)
        {
            LoadResult<LoadResult<Tables>> loadResult = _loadedTables.Load(filename, new OneParameterInvoker<String, LoadResult<Tables>>(PrivateLoadTablesFile), new Object[] { filename });
            if (loadResult.Success)
            {
                return loadResult.ReturnObject;
            }
            else
            {
                return new LoadResult<Tables>(false, null, loadResult.Message);
            }
        }


        private static LoadResult<Tables> PrivateLoadTablesFile(String filename)
        {
            // The file is validated against Schema.TABLE. On failure, the XML loader's message and
            // inner exception are passed on, and no Tables are built.
            LoadResult<XmlDocument> xmlResult = XMLUtils.LoadXmlDocumentFromFile(Utils.GetFile(PathDir.TABLES, filename), Schema.TABLE);

            if (!xmlResult.Success)
            {
                return new LoadResult<Tables>(false, null, xmlResult.Message, xmlResult.InnerException);
            }

            XmlDocument xmlDoc = xmlResult.ReturnObject;

            System.Xml.XmlNode tablesNode;
            System.Xml.XmlNodeList nodes;
            System.Xml.XmlNodeList itemList;
            Tables tables = new Tables(); ;
            Table table;

            tablesNode = xmlDoc.SelectSingleNode("/tables");
            nodes = tablesNode.SelectNodes("table");
            if (nodes != null)
            {
                foreach (XmlNode tableNode in nodes)
                {
                    // A table element without a name attribute gets an empty name.
                    table = tables.AddTable(XMLUtils.GetAttributeValue(tableNode, "name", String.Empty));
                    itemList = tableNode.SelectNodes("item");
                    if (itemList != null)
                    {
                        foreach (XmlNode itemNode in itemList)
                        {
                            Exception parseException = null;
                            try
                            {
                                // A KDException raised while adding or filling an item is
                                // swallowed with no log entry. The next item is then processed.
                                try
                                {
                                    long id;
                                    // A missing id defaults to "0" and gives an item with ID 0. An
                                    // id that does not parse as an integer is only logged, and no
                                    // item is created.
                                    if (long.TryParse(XMLUtils.GetAttributeValue(itemNode, "id", "0"), NumberStyles.Integer, KDGlobal.FormatProvider, out id))
                                    {
                                        TableItem item = table.AddTableItem(id);
                                        // Items in the table named "blu" ignore their name
                                        // attribute. For example, id 7 becomes "Bin 7".
                                        if (table.Name == "blu")
                                        {
                                            item.TableItemName = "Bin " + item.ID;
                                        }
                                        else
                                        {
                                            item.TableItemName = XMLUtils.GetAttributeValue(itemNode, "name", String.Empty);
                                        }
                                        // Missing attributes default to 0. A bad value throws
                                        // FormatException or OverflowException, which is caught
                                        // below. The item stays in the table with whatever values
                                        // were set before the failure.
                                        item.Department = int.Parse(XMLUtils.GetAttributeValue(itemNode, "department", "0"), KDGlobal.FormatProvider);
                                        item.ScalePluNumber = long.Parse(XMLUtils.GetAttributeValue(itemNode, "scale_plu_number", "0"), KDGlobal.FormatProvider);
                                        item.Group = int.Parse(XMLUtils.GetAttributeValue(itemNode, "group", "0"), KDGlobal.FormatProvider);
                                        // Each field child stores a name/value pair through
                                        // SetField. Table.GetAllPLUFromDepartment reads the one
                                        // named "Description".
                                        if (itemNode.HasChildNodes) // For <plu>
                                        {
                                            System.Xml.XmlNodeList fields = itemNode.SelectNodes("field");
                                            if (fields != null)
                                            {
                                                foreach (System.Xml.XmlNode field in fields)
                                                {
                                                    item.SetField(
                                                        XMLUtils.GetAttributeValue(field, "name", String.Empty),
                                                        XMLUtils.GetNodeValue(field, String.Empty));
                                                }
                                            }
                                        }

                                    }
                                    else
                                    {

                                        KDLogger.WriteEntry(
                                            String.Format("Invalid reference for table item '{0}' ({1})",
                                                XMLUtils.GetAttributeValue(itemNode, "id", "0"),
                                                XMLUtils.GetAttributeValue(itemNode, "name", String.Empty)
                                                ));
                                    }
                                }
                                catch (KDException)
                                {

                                }
                            }
                            catch (ArgumentException ex)
                            {
                                parseException = ex;
                            }
                            catch (OverflowException ex)
                            {
                                parseException = ex;
                            }
                            catch (FormatException ex)
                            {
                                parseException = ex;
                            }
                            // Every parse failure logs the same message as an unparsable id, with
                            // the item's raw id and name.
                            if (parseException != null)
                            {

                                KDLogger.WriteEntry(
                                    String.Format("Invalid reference for table item '{0}' ({1})",
                                        XMLUtils.GetAttributeValue(itemNode, "id", "0"),
                                        XMLUtils.GetAttributeValue(itemNode, "name", String.Empty)
                                        ));
                            }
                        }
                    }
                }
            }
            // Reports success whenever the XML loaded, even if items were skipped or left partly
            // filled.
            return new LoadResult<Tables>(true, tables);
        }


        #endregion

    }

}
