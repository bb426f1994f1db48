/*
 * Base for the designer's property descriptors: it copies an existing descriptor and, given the
 * object being described, keeps that object's matching PropertyInfo so visibility checks can read
 * its mapping attributes.
 */
using System.ComponentModel;
using System.Reflection;

namespace KeyboardDesigner.BL.KB
{
    internal abstract class KDPropertyDescriptor : PropertyDescriptor
    {
        private PropertyInfo m_pInfo;

        public KDPropertyDescriptor(PropertyDescriptor baseDescriptor, object referenceObject) : base(baseDescriptor)
        {
            if (referenceObject != null)
            {
                // Stays null when the reference object is null or has no public property with the
                // descriptor's name.
                m_pInfo = referenceObject.GetType().GetProperty(baseDescriptor.Name);
            }
        }

        public PropertyInfo PropertyInfo
        {
            get
            {
                return m_pInfo;
            }
        }
    }
}
