/*
 * Marks a property with one or more (type, name) pairs that tie it to PropertyTypeCollection
 * entries, which decide whether the property is visible.
 */
using System;

namespace KeyboardDesigner.BL.KB
{
    [AttributeUsage(AttributeTargets.Property, AllowMultiple = true)]
    internal sealed class KDPropertyMappingAttribute : Attribute
    {
        private string m_Name;
        private string m_Type;
        /// <summary>
        /// The type comes first and the name second; a null becomes an empty string and both are
        /// trimmed. An empty part never matches, because FindProperty rejects an empty type or
        /// name.
        /// </summary>
        public KDPropertyMappingAttribute(string type, string name)
        {
            m_Name = name ?? string.Empty;
            m_Type = type ?? string.Empty;
            m_Name = m_Name.Trim();
            m_Type = m_Type.Trim();
        }

        public string Name
        {
            get
            {
                return m_Name;
            }
        }

        public string PropertyType
        {
            get
            {
                return m_Type;
            }
        }
    }
}
