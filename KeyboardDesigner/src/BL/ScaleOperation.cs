/*
 * Loads the catalogue of scale operations from an XML file into an OperationManager, grouped by
 * category with table, ranges, defaults and references for each operation. LoadOperation goes
 * through a shared static BufferedLoader under the key "operations", which calls
 * PrivateLoadOperation to read the file against the operation schema and walk its categories,
 * category and operation nodes. LoadAsync runs the same load on a worker thread and, once it ends,
 * either logs the file version or raises a delayed message box with the failure text.
 */
using System;
using System.IO;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.BL
{
	/// <summary>
	/// Summary description for ScaleOperation.
	/// </summary>
	[Serializable]
	internal class ScaleOperation : AbstractObject
	{
		#region Declarations
		private const string _operationFile = "Operation.xml";
	    private readonly OperationManager _operationsSupported;
		private string _fileVersion = string.Empty;

		/// <summary>
		/// Static and shared by every caller; LoadOperation always uses the key "operations", so
		/// the synchronous and asynchronous paths reach the same entry.
		/// </summary>
		private static readonly BufferedLoader<string, LoadResult<ScaleOperation>> _operations = new BufferedLoader<string, LoadResult<ScaleOperation>> ();
		#endregion

		/// <summary>
		/// Initializes a new instance of the <see cref="ScaleOperation"/> class.
		/// </summary>
		private ScaleOperation() 
		{
            // Created once and readonly, so PrivateLoadOperation fills this manager in place and
            // Dispose releases the same instance.
            _operationsSupported = new OperationManager();
		}

        /// <summary>
		/// Gets or sets the operation manager
		/// </summary>
		public OperationManager OperationsSupported
        {
            get { return _operationsSupported; }
        }

		/// <summary>
		/// Gets or sets the file version.
		/// </summary>
		/// <value></value>
		public string FileVersion
		{
			get { return _fileVersion; }
			set { _fileVersion = value; }
		}

        /// <summary>
        /// Initiate a threaded load with a delegate execution.
        /// </summary>
		public static void LoadAsync()
		{
			KDLogger.WriteEntry("Loading operations.");
			// Wrapping the static method in a ReturnInvoker gives a delegate with BeginInvoke. The
			// delegate is also passed as the async state, so the callback can call EndInvoke on
			// that same instance.
			ReturnInvoker<LoadResult<ScaleOperation>> loadOperationsAsync = LoadOperation;
			loadOperationsAsync.BeginInvoke(LoadAsyncComplete, loadOperationsAsync);
		}

		/// <summary>
		/// Loads the async complete.
		/// </summary>
		/// <param name="iar">The iar.</param>
		private static void LoadAsyncComplete(IAsyncResult iar)
		{
			ReturnInvoker<LoadResult<ScaleOperation>> rInvoker = (ReturnInvoker<LoadResult<ScaleOperation>>)iar.AsyncState;
			// EndInvoke hands back the LoadResult built on the worker thread; an exception thrown
			// inside LoadOperation would surface here instead.
			LoadResult<ScaleOperation> op = rInvoker.EndInvoke(iar);
			if (!op.Success)
			{
				// This still runs on the worker thread. KDLogger's message box path uses Invoke on
				// the main form when that form requires it, so the box is shown on the UI thread.
				KDLogger.DelayedMessageBox(op.Message, op.InnerException != null ? op.InnerException.Message : string.Empty);
				KDLogger.WriteEntry("Operation loading failed");
				return;
			}
			KDLogger.WriteEntry("Operation loaded, File: " + _operationFile + " Version: " + op.ReturnObject.FileVersion);
		}

        /// <summary>
        /// Load an operation file
        /// </summary>
		public static LoadResult<ScaleOperation> LoadOperation()
		{
			// Two levels of result exist: the outer one from the loader and the inner one from
			// parsing. When the outer load fails, only its message is carried into the new failed
			// result, with no inner exception.
			LoadResult<LoadResult<ScaleOperation>> loadOp = _operations.Load("operations", PrivateLoadOperation, null);
			if(loadOp.Success)
			{
				return loadOp.ReturnObject;
			}
			return new LoadResult<ScaleOperation>(false, null, loadOp.Message);
		}

        /// <summary>
        /// Private method that load operation
        /// </summary>
        /// <returns></returns>
        private static LoadResult<ScaleOperation> PrivateLoadOperation()
        {
            // A missing or schema-invalid file comes back as a failed result carrying the XML
            // loader's message and inner exception.
            string file = Utils.GetFile(PathDir.OPERATION, _operationFile);
            LoadResult<XmlDocument> loadXml = XMLUtils.LoadXmlDocumentFromFile(file, Schema.OPERATION);

            if (!loadXml.Success)
            {
                return new LoadResult<ScaleOperation>(false, null, loadXml.Message, loadXml.InnerException);
            }
            XmlDocument xmlToLoad = loadXml.ReturnObject;
            ScaleOperation scaleOp = new ScaleOperation();

            XmlNode operations = xmlToLoad.SelectSingleNode("/operations");
            if (operations != null)
            {
                if (scaleOp.FileVersion == null)
                {
                    scaleOp.FileVersion = String.Empty;
                }
                // When file_version is absent the version stays empty, so the completion log reads
                // "Version: " with nothing after it.
                scaleOp.FileVersion = XMLUtils.GetAttributeValue(operations, "file_version", String.Empty);
                XmlNodeList categories = operations.SelectNodes("categories");
                // With no categories list, an empty catalogue is still returned as a success.
                if (categories == null) return new LoadResult<ScaleOperation>(true, scaleOp);
                {
                    foreach (XmlNode cate in categories)
                    {
                        XmlNodeList category = cate.SelectNodes("category");
                        if (category != null)
                            foreach (XmlNode n in category)
                            {
                                // Unlike the operation attributes below, the category id and name
                                // are read straight from the attributes with no default value.
                                int catid = int.Parse(n.Attributes["id"].Value.ToString(KDGlobal.FormatProvider), KDGlobal.FormatProvider);
                                string catname = n.Attributes["name"].Value;
                                XmlNodeList op = n.SelectNodes("operation");
                                if (op == null) continue;
                                foreach (XmlNode o in op)
                                {
                                    // Declared before the try so the catch can still log the name
                                    // and id.
                                    int opid = 0;
                                    String opname = String.Empty;
                                    try
                                    {
                                        opid = int.Parse(XMLUtils.GetAttributeValue(o, "id", "0"), KDGlobal.FormatProvider);
                                        opname = XMLUtils.GetAttributeValue(o, "name", String.Empty);
                                        // The catch below treats any KDException from this block
                                        // as a duplicate operation: it logs the name and id and
                                        // goes on with the next operation node.
                                        OperationDetails opdet = scaleOp.OperationsSupported.AddOpration(opid, opname);
                                        opdet.SetCategory(catid, catname);
                                        opdet.Table = XMLUtils.GetAttributeValue(o, "table_name", String.Empty);
                                        // Range 1 and both defaults fall back to 0 when absent,
                                        // and range 2 falls back to -1. For example, an operation
                                        // with only max_range_1="99" gets Min_range_1 = 0,
                                        // Max_range_2 = -1 and Min_range_2 = -1.
                                        opdet.Max_range_1 = long.Parse(XMLUtils.GetAttributeValue(o, "max_range_1", "0"), KDGlobal.FormatProvider);
                                        opdet.Max_range_2 = long.Parse(XMLUtils.GetAttributeValue(o, "max_range_2", "-1"), KDGlobal.FormatProvider);
                                        opdet.Min_range_1 = long.Parse(XMLUtils.GetAttributeValue(o, "min_range_1", "0"), KDGlobal.FormatProvider);
                                        opdet.Min_range_2 = long.Parse(XMLUtils.GetAttributeValue(o, "min_range_2", "-1"), KDGlobal.FormatProvider);
                                        opdet.Default_1 = long.Parse(XMLUtils.GetAttributeValue(o, "default_1", "0"), KDGlobal.FormatProvider);
                                        opdet.Default_2 = long.Parse(XMLUtils.GetAttributeValue(o, "default_2", "0"), KDGlobal.FormatProvider);
                                        opdet.Reference_1 = XMLUtils.GetAttributeValue(o, "reference_1", String.Empty);
                                        opdet.Reference_2 = XMLUtils.GetAttributeValue(o, "reference_2", String.Empty);
                                        // A missing attribute counts as true, and any casing of
                                        // "true" also gives true. Any other text, such as "yes",
                                        // gives false.
                                        opdet.IsSingleton = XMLUtils.GetAttributeValue(o, "singleton", "true").Equals("true", StringComparison.OrdinalIgnoreCase);

                                    }
                                    catch (KDException)
                                    {
                                        // The "0" format writes the id as a plain integer, e.g.
                                        // "Duplicate operation found 'Tare(301)'".
                                        KDLogger.WriteEntry("Duplicate operation found '" + opname + "(" + opid.ToString("0", KDGlobal.FormatProvider) + ")' in '" + _operationFile + "'");
                                    }
                                }
                            }
                    }
                }
            }
            return new LoadResult<ScaleOperation>(true, scaleOp);
        }

        protected override void Dispose(bool disposing)
		{
			// Only a managed dispose releases the operation manager; the base Dispose runs in both
			// cases.
			if (disposing)
			{
				if(_operationsSupported != null)
                {
					_operationsSupported.Dispose();
                }
            }
			base.Dispose(disposing);
		}
	}
}
