using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Design;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// This sealed class would serve as an attribute to the property of the given keys with proper
    /// painter support for the enum values. The painter instance is created as singlton and is interface
    /// the IKDValuePainter.
    /// 
    /// To use this attribute the property must be an emun with the default editor assigned to be
    /// UITypeEditorEditStyles.DropDown, the rendering of the tupes is managed from the interface.
    /// </summary>
    sealed class KDEnumValuePainterAttribute : Attribute
    {
        private readonly Type _type;
        /// <summary>
        /// A single cache is shared by every attribute instance and keyed by painter type. All
        /// properties naming the same type therefore share one painter, which must hold no
        /// per-property state.
        /// </summary>
        private readonly static Dictionary<Type, IKDValuePainter> _instances = new Dictionary<Type, IKDValuePainter>();
        private readonly static object syncLockObj = new object();
        //Constructor, takes the parameter of the Type which is the type of the painter
        public KDEnumValuePainterAttribute(Type type)
        {
            // A type that doesn't implement IKDValuePainter fails when the attribute is
            // constructed, not when it is first painted. A null type throws NullReferenceException
            // here.
            if(type.GetInterface(typeof(IKDValuePainter).ToString()) == null)
            {
                throw new TypeLoadException("Type do not implement IKDValuePainter");
            }
            _type = type;
        }

        /// <summary>
        /// Returns the singlton instance of the painter of this attribute 
        /// </summary>
        public IKDValuePainter Painter
        {
            get
            {
                lock(syncLockObj)
                {
                    // The instance is created lazily inside the lock, so only one exists per type
                    // even across threads. Activator.CreateInstance needs a public parameterless
                    // constructor.
                    if(!_instances.ContainsKey(_type))
                    {
                        _instances.Add(_type, (IKDValuePainter)Activator.CreateInstance(_type));
                    }
                    return _instances[_type];
                }
            }
        }

        /// <summary>
        /// Queries the PropertyDescriptor having the KDEnumValuePainterAttribute attached to it
        /// Returns true the label is supported
        /// </summary>
        /// <param name="descriptor"></param>
        /// <returns></returns>
        public static bool IsKDPainterSupported(PropertyDescriptor descriptor)
        {
            if (descriptor != null)
            {
                for (int i = 0; i < descriptor.Attributes.Count; i++)
                {
                    // Only the presence of the attribute is checked; the painter is not created
                    // here.
                    if(descriptor.Attributes[i] is KDEnumValuePainterAttribute)
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Queries the KDEnumValuePainterAttribute attached to defined property descriptor
        /// Retursn null if no attribute if found for the KDEnumValuePainterAttribute type
        /// </summary>
        /// <param name="descriptor"></param>
        /// <returns></returns>
        public static IKDValuePainter GetKDPainter(PropertyDescriptor descriptor)
        {
            if(descriptor != null)
            {
                for(int i=0; i<descriptor.Attributes.Count; i++)
                {
                    // The first matching attribute wins. Asking for its Painter may create the
                    // painter instance.
                    if(descriptor.Attributes[i] is KDEnumValuePainterAttribute)
                    {
                        KDEnumValuePainterAttribute attr = (KDEnumValuePainterAttribute)descriptor.Attributes[i];
                        return attr.Painter;
                    }
                }
            }
            return null;
        }
    }
}
