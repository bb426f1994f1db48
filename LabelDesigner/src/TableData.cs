using System;
using System.IO;
using System.Xml;
using System.Data;
using System.Collections;
using System.Globalization;
using System.Xml.Schema;

namespace LabelDesigner
{
	/// <summary>
	/// Loads named lookup tables from XML in the shared data folder. Each table is kept twice,
	/// keyed by table name: as an id-to-name Hashtable in Tables, and as a DataTable with id, name
	/// and ordering columns in TempHTTableData.
	/// </summary>
	public class TableData : XmlFileProcessing
	{
		#region XML Constants
		private System.Data.DataTable dt;
		private System.Data.DataColumn dc1;
		private System.Data.DataColumn dc2;
		private System.Data.DataColumn dc3;
		private System.Data.DataRow dr;

		private static string schemaFileName = "Tables.xsd";

		#endregion

		ApplicationData m_ApplicationData;

		Hashtable tables = new Hashtable();
		Hashtable tempHtTableData = new Hashtable();

		string tableXMLFilename = "";

		TraceLog traceLog = new TraceLog("Tables");
		
		/// <summary>
		/// Constructor for reading table XML 
		/// </summary>
		public TableData(string fileName, ApplicationData data) : base (Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\Gardevan Telbevio\\Shared Data\\" + Path.GetFileName(fileName), schemaFileName, data)
		{
			m_ApplicationData = data;
			try
			{
				// Only the file-name part of fileName is used; the directory is always the shared
				// data folder.
				tableXMLFilename = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\Gardevan Telbevio\\Shared Data\\"
					+ Path.GetFileName(fileName);
				ReadXmlFile();
			}
			catch(XmlProcessingException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(XmlException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(Exception err)
			{
				// Other failures are logged and rethrown as XmlException carrying the original
				// text.
				traceLog.WriteError(err.ToString());
				throw new XmlException(err.ToString());
			}
		}

		/// <summary>
		/// Method for loading XML file

		/// </summary>
		void ReadXmlFile()
		{
			try
			{
				if(!string.IsNullOrEmpty(tableXMLFilename))
				{
					GetTablesFromFile(tableXMLFilename);
				}
			}
			catch(XmlProcessingException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(XmlException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(Exception err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlException(err.ToString());
			}
		}


		/// <summary>
		/// Loads all tables from a file.
		/// </summary>
		/// <param name="filename">Name of the file that contains the tables.</param>
		void GetTablesFromFile(String filename)
		{
			FileName = filename;
			try
			{
				// The document is loaded with schema validation and released by ClearDoc once the
				// tables are copied out.
				LoadDomFromXDoc(XmlFileProcessing.LoadDom(FileName, schemaFileName, traceLog, true, Extension, m_ApplicationData));
				XmlNode node = SelectSingleNode("/tables");
				// If there is no tables root, node is null, and the NullReferenceException is
				// reported below as a missing element.
				GetTables(node.ChildNodes);
				ClearDoc();
			}
			catch(XmlProcessingException err)
			{
				throw new XmlProcessingException(err.ToString());
			}
			catch(XmlException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(NullReferenceException err)
			{
				traceLog.WriteError("Element tables not found in \n" + filename + err.StackTrace);
				throw new XmlException(err.ToString());
			}
			catch(Exception err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlException(err.ToString());
			}
		}

		/// <summary>
		/// Gets tables from the "tables" child nodes.
		/// </summary>
		/// <param name="cnodes">A collection of child nodes.</param>
		void GetTables(XmlNodeList cnodes)
		{
			String tableName = "";
			String id = "";
			String name = "";
			String ordering = "";
			int count = 0;

			Hashtable table = null;

			try
			{
				// check the child nodes
				foreach (XmlNode xn in cnodes)
				{
					// Comments are skipped, and nodes without a name attribute are ignored.
					if (xn.NodeType != XmlNodeType.Comment)
					{
						// child nodes - if the attribute name is there
						if(xn.Attributes["name"] != null)
						{
							// create the data table for this table
							tableName = xn.Attributes["name"].InnerText;
							
							dt = new DataTable(tableName); 
							dt.Locale = CultureInfo.InvariantCulture;
							dc1 = new DataColumn("id");
							dc2 = new DataColumn("name");
							dc3 = new DataColumn("ordering");
							dt.Columns.Add(dc1);
							dt.Columns.Add(dc2);
							dt.Columns.Add(dc3);

							table = new Hashtable();

							// if there are children nodes for this node - read the entries
							if (xn.ChildNodes.Count > 0)
							{
								XmlNodeList subcnodes = xn.ChildNodes;

								// Every entry needs name and id, and a missing one aborts the
								// whole load. ordering is optional.
								foreach (XmlNode sxn in subcnodes)
								{
									if (sxn.NodeType == XmlNodeType.Comment)
									{
										continue;
									}

									// check the attribute for name
									if(sxn.Attributes["name"] != null)
									{
										name = sxn.Attributes["name"].InnerText;
									}
									else
									{
										throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("LabelTemplate missing attribute error: ") +"name");
									}

									// check the attribute for id 
									if(sxn.Attributes["id"] != null)
									{
										id = sxn.Attributes["id"].InnerText;
									}
									else
									{
										throw new XmlProcessingException(m_ApplicationData.LanguageResource.GetString("LabelTemplate missing attribute error: ") + "id");
									}

									if(sxn.Attributes["ordering"] != null)
									{
										ordering = sxn.Attributes["ordering"].InnerText;
									}
									else
									{
										ordering = "";
										// count is shared by all tables in the file and rises only
										// for entries without ordering. The third such entry in
										// the file gets 3, even if it sits in a different table.
										count ++;
									}



									// put the data in the hashtable
									table[id] = name;


									// The column switches to Int64 so it can hold count.
									// DataColumn allows this only before any row stores a value
									// there, so a table with rows keeps text. After the switch, an
									// explicit ordering must convert to Int64.
									if(ordering == "" && dc3.DataType == System.Type.GetType("System.String") && dt.Rows.Count == 0)
									{
										dc3.DataType = System.Type.GetType("System.Int64");
									}

									dr = dt.NewRow();
									dr["id"] = id;
									dr["name"] = name;
									if(ordering != "")
									{
										dr["ordering"] = ordering;
									}
									else
									{
										dr["ordering"]  = count;
									}
									
									dt.Rows.Add(dr);

								}

							} // end if
							// A repeated table name throws, which aborts the load. Tables added
							// before it stay in both collections.
							tables.Add(tableName, table);
							tempHtTableData.Add(tableName, dt);
						} // end if
					} // end if
				} // end for loop

			}
			catch(XmlProcessingException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(XmlException err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
			catch(Exception err)
			{
				traceLog.WriteError(err.ToString());
				throw new XmlProcessingException(err.ToString());
			}
		}


		public Hashtable Tables
		{
			get
			{
				return tables;
			}
		}
		
		public Hashtable TempHTTableData
		{
			get
			{
				return tempHtTableData;
			}
		}
	}
}
