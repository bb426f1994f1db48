/*
 * Holds one entry of the keyboard's property registry: a name, the type group it belongs to, a
 * default value as text, and a Visible flag that starts false and is the only part changeable
 * after construction.
 */
using System;
using KeyboardDesigner.BL.KDUtilities;

namespace KeyboardDesigner.BL.KB
{
    [Serializable]
    internal class Property : AbstractObject
    {
        private readonly string m_defaultValue;

        private readonly string m_propType;
        private bool m_visible;

        public bool Visible
        {
            get
            {
                return m_visible;
            }
            set
            {
                m_visible = value;
            }
        }
        new public string Name { get { return base.Name; } private set { base.Name = value; } }
        public string DefaultValue { get { return m_defaultValue; } }
        public string PropertyType { get { return m_propType; } }

        public Property(string name, string type, string defaultValue)
        {
            // Assigning Name goes to AbstractObject.Name, which would notify a parent, but none is
            // set at construction.
            Name = name;
            m_propType = type;
            m_defaultValue = defaultValue;
            m_propType = PropertyType;
            base.Name = Name;
        }
    }
}
