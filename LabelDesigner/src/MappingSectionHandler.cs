/*
 * Parses a custom configuration section into a NameValueCollection whose keys are screen names and
 * whose values are the names of the mapping elements. Each child element may carry only the
 * MapToScreenName attribute, and its value must not be empty. After parsing, eight required
 * mapping element names must all be present. The first one missing raises a
 * ConfigurationErrorsException whose message is that constant.
 */
using System;
using System.Xml;
using System.Collections;
using System.Collections.Specialized;
using System.Configuration;

namespace LabelDesigner
{
    public class MappingSectionHandler : IConfigurationSectionHandler
    {
        public object Create(object parent, object configContext, XmlNode section)
        {
           // The section node is cast directly to XmlElement.
           XmlElement xmlSection =(XmlElement)section;

			ArrayList mapNames=new ArrayList();
            NameValueCollection values=new NameValueCollection();
           foreach(XmlNode mapping in xmlSection.ChildNodes)
           {
                // Text, comment and whitespace nodes are skipped; only elements are mappings.
                if(mapping.NodeType == XmlNodeType.Element) 
                {
                    foreach(XmlAttribute attribute in mapping.Attributes)
                    {
                        // Any other attribute name fails the whole section, with the expected
                        // attribute name as the message.
                        if(attribute.Name!=DataConstants.MapToScreenName)
                        {
                            throw new ConfigurationErrorsException(DataConstants.MapToScreenName);
                        }

                        if(string.IsNullOrEmpty(attribute.InnerText))
                        {
                            throw new ConfigurationErrorsException("No value for " + mapping.Name);
                        }
                        // NameValueCollection.Add keeps existing entries, so if elements A and B
                        // map to the same screen name X, values["X"] returns "A,B".
                        values.Add(attribute.InnerText,mapping.Name);
                        // An element with no attributes is never added here, so it fails the
                        // required-name checks below as if absent.
                        mapNames.Add(mapping.Name);
                    }
				}
			}

            //Check that all the fields are in there
		   bool foundInList;
		   // The checks run in this fixed order, which decides which name is reported when several
		   // are missing.
		   foundInList=mapNames.Contains(DataConstants.LabelId);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.LabelId);
		   }

		   foundInList=mapNames.Contains(DataConstants.OrientationVar);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.OrientationVar);
		   }

		   foundInList=mapNames.Contains(DataConstants.OrientationFixed);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.OrientationFixed);
		   }

		   foundInList=mapNames.Contains(DataConstants.PositionX);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.PositionX);
		   }

		   foundInList=mapNames.Contains(DataConstants.PositionX2);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.PositionX2);
		   }

		   foundInList=mapNames.Contains(DataConstants.PositionY);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.PositionY);
		   }

		   foundInList=mapNames.Contains(DataConstants.PositionY2);
		   if(!foundInList)
		   {
			   throw new ConfigurationErrorsException(DataConstants.PositionY2);
		   }

           foundInList = mapNames.Contains(DataConstants.SectionId);
           if (!foundInList)
           {
               throw new ConfigurationErrorsException(DataConstants.SectionId);
           }

           // Returned as object; callers must cast it back to NameValueCollection.
           return values;
		}
    }
}
