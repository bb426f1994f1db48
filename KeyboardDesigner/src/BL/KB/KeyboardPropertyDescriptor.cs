#region Using directives

using System;
using System.Collections.Generic;
using System.ComponentModel;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;

#endregion

namespace KeyboardDesigner.BL.KB
{
	/// <summary>
	/// Defines a class which provides a simple way to create a custom PropertyDescriptor.
	/// </summary>
	internal class KeyboardPropertyDescriptor : PropertyDescriptor
	{
		#region Fields
		/// <summary>
		/// Wraps an existing descriptor: it localizes the displayed texts and hides MenuImage for
		/// templates that define no menu image.
		/// </summary>
		private readonly PropertyDescriptor _baseDescriptor;
		private readonly KeyboardDocument _reference;
		#endregion //Fields

		#region Constructors
		/// <summary>
		/// Initializes a new instance of the <see cref="KeyboardPropertyDescriptor"/> class.
		/// </summary>
		/// <param name="baseDescriptor">Descriptor.</param>
		/// <param name="reference">Reference.</param>
		public KeyboardPropertyDescriptor(PropertyDescriptor baseDescriptor, KeyboardDocument reference) : base(baseDescriptor) 
		{
			_baseDescriptor = baseDescriptor;
			_reference = reference;
		}
		#endregion //Constructors

		#region PropertyDescriptor Overrides
		/// <summary>
		/// When overridden in a derived class, gets the name that can be displayed in a window like a Properties window.
		/// </summary>
		public override string DisplayName
		{
			get
			{
				// The display name, category and description are all passed through the
				// screen-text translation.
				return LanguageManager.GetScreenText(_baseDescriptor.DisplayName);
			}
		}

		/// <summary>
		/// Gets the type of the component this property is bound to.
		/// </summary>
		public override Type ComponentType
		{
			get
			{
				return _baseDescriptor.ComponentType;
			}
		}
		
		/// <summary>
		/// Gets a value indicating whether this property is read-only.
		/// </summary>
		public override bool IsReadOnly
		{
			get
			{
				return _baseDescriptor.IsReadOnly;
			}
		}

		/// <summary>
		/// Gets the type of the property.
		/// </summary>
		public override Type PropertyType
		{
			get
			{
				return _baseDescriptor.PropertyType;
			}
		}

		/// <summary>
		/// Gets the name of the category to which the member belongs, as specified in the CategoryAttribute.
		/// </summary>
		public override string Category
		{
			get
			{
				return LanguageManager.GetScreenText(base.Category);
			}
		}

		/// <summary>
		/// When overridden in a derived class, gets the description of the member, as specified in the DescriptionAttribute.
		/// </summary>
		public override string Description
		{
			get
			{
				return LanguageManager.GetScreenText(base.Description);
			}
		}

		/// <summary>
		/// Gets the collection of attributes for this member.
		/// </summary>
        public override AttributeCollection Attributes
        {
            get 
            {
                bool visible = true;
                bool makeInvisibleOrVisible = false;
                     
                LoadResult<KeyboardTemplate> template;
                // The template is reloaded on every read. This only affects MenuImage and only
                // applies when a document reference was given.
                if (_reference != null && _baseDescriptor.Name.Equals("MenuImage", StringComparison.OrdinalIgnoreCase))
                {
                    template = KeyboardTemplate.LoadTemplate(_reference.CapabilityFile);
                    if (template != null && !template.ReturnObject.IsMenuImageDefined)
                    {
                        makeInvisibleOrVisible = true;
                        visible = false;
                    }
                }

                List<Attribute> newAttributes = new List<Attribute>();
                foreach (Attribute attrib in _baseDescriptor.Attributes)
                {
                    // Only an existing Browsable attribute is replaced. If the base descriptor has
                    // none, none is added, and the property stays visible.
                    if (attrib is BrowsableAttribute)
                    {
                        if (makeInvisibleOrVisible)
                        {
                            newAttributes.Add(new BrowsableAttribute(visible));
                        }
                        else
                        {
                            newAttributes.Add(attrib);
                        }
                    }
                    else
                    {
                        newAttributes.Add(attrib);
                    }
                }

                return new AttributeCollection(newAttributes.ToArray());
            }
        }

		#endregion // PropertyDescriptor Overrides

        #region PropertyDescriptor Method Overrides
		/// <summary>
		/// When overridden in a derived class, resets the value for this property of the component.
		/// </summary>
		/// <param name="component">Component.</param>
		public override void ResetValue(object component)
		{
			_baseDescriptor.ResetValue(component);
		}

		/// <summary>
		/// When overridden in a derived class, gets the current value of the property on a component.
		/// </summary>
		/// <param name="component">Component.</param>
		/// <returns>Return Result.</returns>
		public override object GetValue(object component)
		{
			return _baseDescriptor.GetValue(component);
		}

		/// <summary>
		/// When overridden in a derived class, gets a value indicating whether resetting an object changes its value.
		/// </summary>
		/// <param name="component">Component.</param>
		/// <returns>Return Result.</returns>
		public override bool CanResetValue(object component)
		{
			return _baseDescriptor.CanResetValue(component);
		}

		/// <summary>
		/// When overridden in a derived class, sets the value of the component to a different value.
		/// </summary>
		/// <param name="component">Component.</param>
		/// <param name="value">Value.</param>
		public override void SetValue(object component, object value)
		{
			object newValue = value;
			if (_baseDescriptor.PropertyType.BaseType == typeof(Enum))
			{
				// Values of the form "Text (Member)" keep only the part after the last "(". For
				// example, "Large (Big)" becomes "Big".
				string valString = value.ToString();
				bool extractAfter1stParenthesis = valString.Contains("(");
				if (extractAfter1stParenthesis)
				{
					valString = valString.Substring(valString.LastIndexOf("(", System.StringComparison.CurrentCultureIgnoreCase) + 1).Replace(")", string.Empty);
				}

				try
				{
					// If parsing fails, the current value is written back, so the property is left
					// unchanged.
					newValue = Enum.Parse(_baseDescriptor.PropertyType, valString);
				}
				catch (ArgumentException)
				{
					//Enum.Parse might fail if the enum type is not a [System.FlagsAttribute] enumeration type
					//and the string contains at least two member names separated by a comma.

					//In other cases, it might fail if the value parameter contains members that are not defined in the enumeration type. 

					//In that case, we should not throw an error, and we should simply return whatever is there.
					newValue = _baseDescriptor.GetValue(component);
				}
			}
			// A KDException from the setter is shown to the user and not rethrown. A
			// NullReferenceException is wrapped in a KDNullException.
			try
			{
				_baseDescriptor.SetValue(component, newValue);
			}
			catch (KDException ex)
			{
				KDLogger.ShowMessageBox(ex.Message, string.Empty);
			}
			catch (NullReferenceException ex)
			{
				throw new KDNullException(GetType().Name + "::SetValue", ex);
			}
		}

		/// <summary>
		/// When overridden in a derived class, determines a value indicating whether the 
		/// value of this property needs to be persisted.
		/// </summary>
		/// <param name="component">Component.</param>
		/// <returns>Return Result.</returns>
		public override bool ShouldSerializeValue(object component)
		{
			return _baseDescriptor.ShouldSerializeValue(component);
		}

		#endregion // PropertyDescriptor Method Overrides
	}
}
