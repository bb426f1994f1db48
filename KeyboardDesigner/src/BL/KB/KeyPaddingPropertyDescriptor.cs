/*
 * Wraps the descriptor of a KeyPadding property. Value access, type and read-only state pass
 * straight to the wrapped descriptor, and display texts go through LanguageManager.GetScreenText.
 * The Browsable attribute is recomputed on each read from the owning keyboard's property
 * visibility settings. That lookup follows padding, then ParentKey, then ParentKeyboard, then
 * Properties, so filtering only happens once the padding sits on a key that belongs to a keyboard.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Design;
using System.Resources;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.BL.KB
{
    internal class KeyPaddingPropertyDescriptor : KDPropertyDescriptor
    {
        /// <summary>
        /// The wrapped descriptor that the abstract members delegate to; the base constructor only
        /// copies its metadata.
        /// </summary>
        private readonly PropertyDescriptor _baseDescriptor;
        /// <summary>
        /// The padding instance being described; its parent chain supplies the visibility settings.
        /// </summary>
        private readonly KeyPadding _reference;

        public KeyPaddingPropertyDescriptor(PropertyDescriptor baseDescriptor, KeyPadding reference)
            : base(baseDescriptor, reference)
        {
            _baseDescriptor = baseDescriptor;
            _reference = reference;
        }

        public override string DisplayName
        {
            get
            {
                return LanguageManager.GetScreenText(_baseDescriptor.DisplayName);
            }
        }

        public override AttributeCollection Attributes
        {
            get
            {
                var forceVisible = true;
                var checkAgainstObjectView = false;

                // If any link in the padding, key, keyboard chain is missing, the original
                // attributes are returned untouched, so the property keeps its declared
                // browsability.
                if (_reference == null)
                {
                    return base.Attributes;
                }

                if (_reference.ParentKey == null)
                {
                    return base.Attributes;
                }

                if (_reference.ParentKey.ParentKeyboard == null)
                {
                    return base.Attributes;
                }

                // Copies every attribute and swaps only BrowsableAttribute. If the wrapped
                // descriptor carries none, none is added and the property stays browsable by
                // default.
                var acList = new List<Attribute>();
                foreach (Attribute attrb in _baseDescriptor.Attributes)
                {
                    if (attrb is BrowsableAttribute)
                    {
                        // Because checkAgainstObjectView is false, the second operand is always
                        // true, so browsability equals IsPropertyVisible(this). That is true when
                        // any KDPropertyMappingAttribute on the property maps to a visible entry
                        // in the keyboard's property types.
                        acList.Add(new BrowsableAttribute(
                            _reference.ParentKey.ParentKeyboard.Properties.IsPropertyVisible(this) &&
                            (checkAgainstObjectView ? forceVisible : true)));
                    }
                    else
                    {
                        acList.Add(attrb);
                    }
                }

                return new AttributeCollection(acList.ToArray());
            }
        }

        public override string Category
        {
            get
            {
                // Category and Description are read from the inherited copy of the metadata and
                // passed through the same screen-text lookup as DisplayName.
                return LanguageManager.GetScreenText(base.Category);
            }
        }

        public override string Description
        {
            get
            {
                return LanguageManager.GetScreenText(base.Description);
            }
        }

        public override bool IsReadOnly
        {
            get
            {
                return _baseDescriptor.IsReadOnly;
            }
        }

        public override Type PropertyType
        {
            get
            {
                return _baseDescriptor.PropertyType;
            }
        }

        public override Type ComponentType
        {
            get
            {
                return _baseDescriptor.ComponentType;
            }
        }

        public override bool CanResetValue(object component)
        {
            return _baseDescriptor.CanResetValue(component);
        }

        public override object GetValue(object component)
        {
            return _baseDescriptor.GetValue(component);
        }

        public override void ResetValue(object component)
        {
            _baseDescriptor.ResetValue(component);
        }

        public override void SetValue(object component, object value)
        {
            // A NullReferenceException or ArgumentException from the wrapped setter is swallowed,
            // so the caller gets no error and cannot assume the value was stored.
            try
            {
                _baseDescriptor.SetValue(component, value);
            }
            catch (NullReferenceException)
            {
            }
            catch (ArgumentException)
            {
            }
        }

        public override bool ShouldSerializeValue(object component)
        {
            return _baseDescriptor.ShouldSerializeValue(component);
        }
    }
}
