/*
 * Registry of Property entries grouped by type. Each type key maps to its own private collection;
 * names match case-insensitively within a type, while type keys match exactly. Entries are
 * registered with AddProperty, then read by FindProperty and by the IsPropertyVisible overloads,
 * which turn KDPropertyMappingAttribute pairs on a reflected property into a visibility answer.
 * GetPropertyValueFromNode uses the registry as a fallback when reading values out of XML, and
 * enumeration flattens all groups into one sequence.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Reflection;
using System.Xml;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL.KB
{
    [Serializable]
    internal class PropertyTypeCollection : IEnumerable<Property>
    {
        [Serializable]
        private class PropertyCollection : AbstractCollection<Property>
        {
            /// <summary>
            /// Re-adding a name that already exists in any casing returns the first entry
            /// unchanged, so its type, default and visibility win. For example,
            /// AddProperty("Width", …) followed by AddProperty("width", …) yields the Width entry.
            /// </summary>
            public Property AddProperty(string name, string type, string defaultValue)
            {
                Property existingProp = LookUp(name, StringComparison.OrdinalIgnoreCase);
                if (existingProp != null)
                {
                    return existingProp;

                }
                Property newProp = new Property(name, type, defaultValue);
                Add(newProp);
                return newProp;
            }
        }

        /// <summary>
        /// Uses the dictionary's default comparer, so "Key" and "key" form separate groups.
        /// </summary>
        private Dictionary<string, PropertyCollection> m_PropertyTypes = new Dictionary<string, PropertyCollection>();
        public Property AddProperty(string name, string type, string defaultValue)
        {
            // A group is created the first time a type is used; a null type throws from the
            // dictionary.
            if (!m_PropertyTypes.ContainsKey(type))
            {
                m_PropertyTypes.Add(type, new PropertyCollection());
            }

            return m_PropertyTypes[type].AddProperty(name, type, defaultValue);
        }

        public Property FindProperty(string type, string name)
        {
            // A null or empty type or name, or an unknown type, gives null rather than an
            // exception.
            if (!String.IsNullOrEmpty(type) && !String.IsNullOrEmpty(name) && m_PropertyTypes.ContainsKey(type))
            {
                return m_PropertyTypes[type].LookUp(name, StringComparison.OrdinalIgnoreCase);
            }

            return null;
        }

        public bool IsPropertyVisible(string type, string name)
        {
            // Nulls become empty strings, so FindProperty returns null and the answer is false.
            type = type ?? string.Empty;
            name = name ?? string.Empty;
            var property = FindProperty(type, name);
            return property != null && property.Visible;
        }

        public bool IsPropertyVisible(KDPropertyDescriptor descriptor)
        {
            if (descriptor != null)
            {
                var isVisible = false;
                // The attributes come from the PropertyInfo the descriptor resolved on its
                // reference object; without one, the answer is false.
                if (descriptor.PropertyInfo != null)
                {
                    foreach (KDPropertyMappingAttribute attrb in descriptor.PropertyInfo.GetCustomAttributes(typeof(KDPropertyMappingAttribute), true))
                    {
                        if (attrb != null)
                        {
                            Property property = FindProperty(attrb.PropertyType, attrb.Name);
                            if (property != null)
                            {
                                // Results are ORed across mappings, so one visible mapped entry is
                                // enough. Mappings to a hidden and a visible entry give true, and
                                // mappings to unregistered entries count as hidden.
                                isVisible |= property.Visible;
                            }
                        }
                    }
                    return isVisible;
                }
            }
            return false;
        }
        /// <summary>
        /// Same rule as the descriptor overload, for callers that already hold the PropertyInfo.
        /// </summary>
        public bool IsPropertyVisible(PropertyInfo pinfo)
        {
            if (pinfo != null)
            {
                var isVisible = false;
                foreach (KDPropertyMappingAttribute attrb in pinfo.GetCustomAttributes(typeof(KDPropertyMappingAttribute), true))
                {
                    if (attrb != null)
                    {
                        Property property = FindProperty(attrb.PropertyType, attrb.Name);
                        if (property != null)
                        {
                            isVisible |= property.Visible;
                        }
                    }
                }
                return isVisible;
            }
            return false;
        }

        /// <summary>
        /// Resolves a value in three steps: first a child property element of rootElement whose
        /// type and name attributes match, then the registered default for that pair, then the
        /// caller's defaultValue. found is true only for the first step. For example, with no XML
        /// node and a registered Width default of "10", it returns "10" with found false.
        /// </summary>
        public string GetPropertyValueFromNode(XmlNode rootElement, string propertyType, string propertyName, string defaultValue, out bool found)
        {
            found = false;
            if (rootElement == null || String.IsNullOrEmpty(propertyType) || String.IsNullOrEmpty(propertyName))
            {
                return defaultValue;
            }
            // The XPath attribute match is case-sensitive, unlike the registry fallback below it.
            XmlNode propertyNode = rootElement.SelectSingleNode(
                                                              "property[@type='" + propertyType + "'][@name='" +
                                                              propertyName + "']");
            if (propertyNode != null)
            {
                found = true;
                return XMLUtils.GetNodeValue(propertyNode, defaultValue);
            }

            if (m_PropertyTypes.ContainsKey(propertyType))
            {
                Property prop = m_PropertyTypes[propertyType].LookUp(propertyName, StringComparison.OrdinalIgnoreCase);
                if (prop != null)
                {
                    return prop.DefaultValue;
                }
            }
            return defaultValue;
        }

        public override string ToString()
        {
            return "Property Type Count: " + m_PropertyTypes.Count.ToString("0", CultureInfo.InvariantCulture) + " - [PropertyCollection]";
        }

        #region IEnumerable<Property> Members

        /// <summary>
        /// Casts the non-generic enumerator, which is a boxed List&lt;Property&gt; enumerator and
        /// therefore also implements IEnumerator&lt;Property&gt;.
        /// </summary>
        public IEnumerator<Property> GetEnumerator()
        {
            return (IEnumerator<Property>)((IEnumerable)this).GetEnumerator();
        }

        #endregion

        #region IEnumerable Members

        IEnumerator IEnumerable.GetEnumerator()
        {
            // Builds a snapshot list, so properties added after enumeration starts are not seen.
            // Order follows the dictionary's group order, then insertion order within each group.
            List<Property> allProperties = new List<Property>();
            foreach (PropertyCollection collection in m_PropertyTypes.Values)
            {
                allProperties.AddRange(collection);
            }
            return allProperties.GetEnumerator();
        }

        #endregion
    }
}
