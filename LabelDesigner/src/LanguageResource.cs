/*
 * Loads the screen-text translations for the configured language from an XML file into a lookup
 * table and serves them through GetString. The constructor passes Language.xsd to the base class
 * and reads the file at once. Keys are lower-cased both when loaded and when looked up, so lookups
 * ignore case. A phrase that is missing or has an empty translation comes back as the upper-cased
 * English key. Load errors are logged rather than thrown, which can leave the table only partly
 * filled.
 */
using System;
using System.Xml;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;

namespace LabelDesigner
{
	public class LanguageResource:XmlFileProcessing
	{
		const string schemaFileName="Language.xsd";
		private readonly Dictionary<string, string> phrases = new Dictionary<string, string>();
		private string languageName="English";
		private readonly TraceLog traceLog=new TraceLog("LanguageResource");
		private readonly ApplicationData m_ApplicationData;
		
		public LanguageResource(string fileName, ApplicationData data):
			base(fileName, schemaFileName,data)
		{
			m_ApplicationData=data;
			ReadXmlFile();
		}
		private void ReadXmlFile()
		{
			string key="";
			string langValue = "";

			try
			{
				// Running the body through DynamicInvoke wraps any exception thrown inside it in a
				// TargetInvocationException, which the catch below logs.
				new MethodInvoker(delegate
					{
                        XmlNode tempNode = null;
						// The fallback to English is tried only when a language name is set.
						if(!string.IsNullOrEmpty(m_ApplicationData.LanguageName))
						{
							tempNode = SelectSingleNode("/languages/language[@name='"+m_ApplicationData.LanguageName+"']/translations[@type='screen_texts']");
							//If can't find language then default to english
							if(tempNode==null)
							{
								tempNode = SelectSingleNode("/languages/language[@name='English']/translations[@type='screen_texts']");
								traceLog.WriteInfo(m_ApplicationData.LanguageName+" language not found in language file\n now default set to English");
							}
						}
						if(tempNode.ParentNode.Attributes[DataConstants.NameAttribute]!=null)
						{
							languageName=tempNode.ParentNode.Attributes[DataConstants.NameAttribute].InnerText;
						}
						foreach(XmlNode node in tempNode)
						{
							if(node.Name=="text")
							{
								if(node.Attributes["value"]!=null)
								{
									key=node.Attributes["value"].InnerText;
									langValue=node.Attributes["translation"].InnerText;
									//If key doesn't already exist then add to dictionary
									if(!phrases.ContainsKey(key.ToLowerInvariant()))
									{
										phrases.Add(key.ToLowerInvariant(), langValue);										
									}
								}
								else
								{
									// A text element without a value attribute stops the load;
									// entries already added stay in the table.
									throw new XmlProcessingException("Language Tag Error: "+node.Name);
								}
							}
							else
							{
								// Comment nodes are skipped; any other element stops the load.
								if(node.NodeType != XmlNodeType.Comment)
								{
									throw new XmlProcessingException(ErrorDescription="Language Tag Error: "+node.Name);
								}

							}
						}
						// Reached only when every node was read without an exception.
						ClearDoc();
					}).DynamicInvoke();
			}
			catch(TargetInvocationException TargException)
			{
				traceLog.WriteError(TargException.InnerException.ToString());
			}
		}

		public string RetrieveLanguageName()
		{
			return languageName;
		}

		public string GetString(string englishKey)
		{
			// Null or empty input returns an empty string rather than an upper-cased key.
			if (string.IsNullOrEmpty(englishKey))
			{
				return ("");
			}

			string str = null;
			// lower caseing the string is for case insensitivity
			string keyToFind = englishKey.ToLowerInvariant();

			if (phrases.ContainsKey(keyToFind))
			{
				str= phrases[keyToFind];
			}

			// Both a missing key and an empty translation fall back, so for example "Activate"
			// with no entry comes back as "ACTIVATE".
			if(string.IsNullOrEmpty(str))
			{
				str=englishKey.ToUpperInvariant();
			}

			return str;
		}
	}
}
