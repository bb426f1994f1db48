/*
 * Presents one KeyboardKey property to a property grid by wrapping another PropertyDescriptor. The
 * display name, category and description pass through the language manager's screen-text lookup.
 * Browsable is recomputed on each read from the parent keyboard's property visibility and, for the
 * "Operation" property, from the current key selection. Reading, writing, resetting and
 * serialization checks are forwarded to the wrapped descriptor.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace KeyboardDesigner.BL.KB
{
	internal class KeyboardKeyPropertyDescriptor : KDPropertyDescriptor
	{
		#region class members
		private readonly PropertyDescriptor _baseDescriptor;
		private readonly KeyboardKey _reference;
		#endregion

		#region constructor
		public KeyboardKeyPropertyDescriptor(PropertyDescriptor baseDescriptor, KeyboardKey reference)
			: base(baseDescriptor, reference)
		{
			_baseDescriptor = baseDescriptor;
			_reference = reference;
		}
		#endregion

		public override string DisplayName
		{
			get
			{
				return Language.LanguageManager.GetScreenText(_baseDescriptor.DisplayName);
			}
		}

		public override AttributeCollection Attributes
		{
			get
			{
				// For "Operation", the property is shown only if this key is enabled and every
				// selected key is enabled with the same OperationID. For example, selected keys
				// with operations 5 and 7 hide it. Without a key or a parent keyboard, the base
				// attributes are returned unchanged.
				bool show = true;
				bool operationSelected = false;
				if (_reference == null)
					return base.Attributes;
				if (_reference.ParentKeyboard == null)
					return base.Attributes;
				if (_baseDescriptor.Name.Equals("Operation"))
				{
					operationSelected = true;
					show = _reference.Enabled;
					foreach (KeyboardKey key in _reference.ParentKeyboard.SelectedKeys)
					{
						if (key.Operation.OperationID != _reference.Operation.OperationID || !key.Enabled)
						{
							show = false;
							break;
						}
					}
				}
				List<Attribute> pdAtt = new List<Attribute>();

				// Only an existing BrowsableAttribute is replaced, so a wrapped descriptor without
				// one gains none; other attributes are copied over as they are.
				foreach (Attribute att in _baseDescriptor.Attributes)
				{
					if (att is BrowsableAttribute)
						pdAtt.Add(new BrowsableAttribute(_reference.ParentKeyboard.Properties.IsPropertyVisible(this) & (operationSelected ? show : true)));
					else
						pdAtt.Add(att);
				}
				return new AttributeCollection(pdAtt.ToArray());
			}
		}

		public override string Category
		{
			get
			{
				return Language.LanguageManager.GetScreenText(base.Category);
			}
		}

		public override string Description
		{
			get
			{
				return Language.LanguageManager.GetScreenText(base.Description);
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

		/// <summary>
		/// A NullReferenceException or ArgumentException from the wrapped setter is caught and
		/// discarded, so the caller sees no error.
		/// </summary>
		public override void SetValue(object component, object value)
		{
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
