/*
 * Adapts an OperationData property for a property grid by wrapping its base PropertyDescriptor,
 * passing value access through to it and changing the label, attributes and writes for the
 * Reference1 and Reference2 properties. Each getter loads the supported operations with
 * ScaleOperation.LoadOperation and looks up the details for the wrapped instance's OperationID. It
 * then uses the operation's reference names, required flags and min/max ranges. Writes to
 * TableItem properties go through FilterValue, which parses the typed text and checks it against
 * that range. Out-of-range input is replaced by the current value, and the problem is logged and
 * shown to the user.
 */
using System;
using System.ComponentModel;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.BL.Language;

namespace KeyboardDesigner.BL.KB
{
  /// <summary>
  /// Wraps an OperationData property so the grid shows Reference1/Reference2 with per-operation
  /// labels, visibility, range help text and checked input.
  /// </summary>
  internal class OperationDataPropertyDescriptor : PropertyDescriptor
  {
    /// <summary>
    /// The instance whose OperationID chooses labels, visibility and ranges; it is fixed at
    /// construction, while values are read and written on the component passed to each call.
    /// </summary>
    private readonly OperationData _reference;
    /// <summary>
    /// Receives every value operation and supplies the name, type and starting attributes that this
    /// wrapper changes.
    /// </summary>
    private readonly PropertyDescriptor _baseDescriptor;

    public OperationDataPropertyDescriptor(PropertyDescriptor baseDescriptor, OperationData reference)
      : base(baseDescriptor)
    {
      _baseDescriptor = baseDescriptor;
      _reference = reference;
    }

    public override string DisplayName
    {
      get
      {
        // Labels come from the operation's translated reference names, falling back to the
        // untranslated ones; other properties keep their base name.
        if (_baseDescriptor.Name.Equals("Reference1"))
        {
          // A failed load, an unknown operation ID or a reference the operation does not need all
          // fall through to the base display name.
          var load = ScaleOperation.LoadOperation();
          if (load.Success)
          {
            var _op = load.ReturnObject;
            var _opDetails = _op.OperationsSupported.FindOperation(_reference.OperationID);
            if (_opDetails != null && _opDetails.IsReferenceRequired(ReferenceType.Reference1))
            {
              var translatedRef1 = LanguageManager.GetTranslation(TranslationType.OPERATION, _opDetails.OperationName);
              if (translatedRef1 != null)
              {
                return translatedRef1.Reference_1;
              }
              return _opDetails.Reference_1;
            }
          }
        }
        else if (_baseDescriptor.Name.Equals("Reference2"))
        {
          // Same lookup as Reference1, but uses the operation's second reference name.
          var load = ScaleOperation.LoadOperation();
          if (load.Success)
          {
            var _op = load.ReturnObject;
            var _opDetails = _op.OperationsSupported.FindOperation(_reference.OperationID);
            if (_opDetails != null && _opDetails.IsReferenceRequired(ReferenceType.Reference2))
            {
              var translatedRef2 = LanguageManager.GetTranslation(TranslationType.OPERATION, _opDetails.OperationName);
              if (translatedRef2 != null)
              {
                return translatedRef2.Reference_2;
              }
              return _opDetails.Reference_2;
            }
          }
        }

        return _baseDescriptor.DisplayName;
      }
    }


    public override AttributeCollection Attributes
    {
      get
      {
        bool show = true;
        // change marks that a rebuilt collection is needed; show becomes the Browsable value
        // written into it.
        bool change = false;

        // Operations 304 and 999 hide every property of this descriptor, not only the reference
        // fields.
        if (_reference.OperationID == OperationFormat.SwitchMenu || _reference.OperationID == OperationFormat.ReturnMain)
        {
          show = false;
          change = true;
        }
        else
        {
          if ((_baseDescriptor.Name.Equals("Reference1")))
          {
            change = true;
            // If the load fails, show stays true while change is set, so the property stays
            // visible with translated text but no range line.
            var load = ScaleOperation.LoadOperation();
            if (load.Success)
            {
              var _op = load.ReturnObject;
              var _opDetails = _op.OperationsSupported.FindOperation(_reference.OperationID);
              if (_opDetails != null)
              {
                if (!_opDetails.IsReferenceRequired(ReferenceType.Reference1))
                {
                  show = false;
                }
              }
              else
              {
                // An operation ID missing from the supported list hides the reference rather than
                // showing a label with no meaning.
                show = false;
              }
            }
          }
          if ((_baseDescriptor.Name.Equals("Reference2")))
          {
            change = true;
            var load = ScaleOperation.LoadOperation();
            if (load.Success)
            {
              var _op = load.ReturnObject;
              var _opDetails = _op.OperationsSupported.FindOperation(_reference.OperationID);
              if (_opDetails != null)
              {
                if (!_opDetails.IsReferenceRequired(ReferenceType.Reference2))
                {
                  show = false;
                }
              }
              else
              {
                show = false;
              }
            }
          }
        }

        // Only changed properties get a rebuilt attribute collection; others return the base one
        // unchanged.
        if (change)
        {
          var attributes = new System.Collections.Generic.List<Attribute>();

          foreach (Attribute att in _baseDescriptor.Attributes)
          {
            // show only takes effect by replacing a BrowsableAttribute that the base collection
            // already holds; the `is` test also matches subclasses.
            if (att is BrowsableAttribute)
            {
              attributes.Add(new BrowsableAttribute(show));
            }
            else if (att.GetType() == typeof(DescriptionAttribute))
            {
              var load = ScaleOperation.LoadOperation();
              // The description text is used as a key for screen text, so the translated help
              // comes first and the range line follows it.
              var descAtrib = LanguageManager.GetScreenText(((DescriptionAttribute)att).Description);
              if (load.Success)
              {
                var _op = load.ReturnObject;
                var _opDetails = _op.OperationsSupported.FindOperation(_reference.OperationID);
                if (_opDetails != null)
                {
                  if (_baseDescriptor.Name.Equals("Reference1"))
                  {
                    // Adds the allowed range to the help text, e.g. "...\nVALID RANGE '1' to
                    // '99'".
                    descAtrib += "\n" + LanguageManager.GetScreenText("VALID RANGE") + " '" + _opDetails.Min_range_1 + "' to '" + _opDetails.Max_range_1 + "'";
                  }
                  else if (_baseDescriptor.Name.Equals("Reference2"))
                  {
                    descAtrib += "\n" + LanguageManager.GetScreenText("VALID RANGE") + " '" + _opDetails.Min_range_2 + "' to '" + _opDetails.Max_range_2 + "'";
                  }
                }
              }
              attributes.Add(new DescriptionAttribute(descAtrib));

            }
            else if (att.GetType() == typeof(CategoryAttribute))
            {
              // Category names are translated the same way, so grouping in the grid follows the
              // current language.
              attributes.Add(new CategoryAttribute(LanguageManager.GetScreenText(((CategoryAttribute)att).Category)));
            }
            else
            {
              attributes.Add(att);
            }
          }

          var newCollection = new AttributeCollection(attributes.ToArray());
          // ToArray made a separate array, so clearing the list leaves the returned collection
          // intact.
          attributes.Clear();
          return newCollection;
        }

        return _baseDescriptor.Attributes;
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
        // Always return the base value for PropertyType
        return _baseDescriptor.PropertyType;
      }
    }

    public override Type ComponentType
    {
      get
      {
        // Always return the base value for ComponentType
        return _baseDescriptor.ComponentType;
      }
    }

    public override bool CanResetValue(object component)
    {
      // Always return the base value for CanResetValue
      return _baseDescriptor.CanResetValue(component);
    }

    public override object GetValue(object component)
    {
      // Always return the base value for GetValue
      return _baseDescriptor.GetValue(component);
    }

    public override void ResetValue(object component)
    {
      // Reset is passed straight to the base descriptor; no range check applies to it.
      _baseDescriptor.ResetValue(component);
    }

    /// <summary>
    /// Parses the text typed into the grid and returns defaultValue when it falls outside the
    /// operation's range; a failed operation load also returns defaultValue.
    /// </summary>
    public static TableItem FilterValue(OperationData operation, ReferenceType propertyName, string value, TableItem defaultValue)
    {
      // Stays as defaultValue if any caught exception is thrown before the parsed value is
      // assigned. For example, a null value throws at LastIndexOf and returns defaultValue.
      TableItem returnValue = defaultValue;

      var load = ScaleOperation.LoadOperation();
      if (!load.Success)
      {
        return defaultValue;
      }
      var _op = load.ReturnObject;
      // May be null for an unknown ID; the range check below is then skipped and any parsed number
      // is accepted.
      var _opDetails = _op.OperationsSupported.FindOperation(operation.OperationID);
      long tempValue = 0;
      try
      {
        var retValue = value;
        // Only the part after the last "(" is used, so "Item (42)" parses as 42.
        if (retValue.LastIndexOf("(", StringComparison.CurrentCultureIgnoreCase) > -1)
        {
          retValue = retValue.Substring(retValue.LastIndexOf("(", StringComparison.CurrentCultureIgnoreCase) + 1);
        }

        // Non-numeric text leaves the value at 0, which is then checked against the range.
        if (Utils.IsNumeric(retValue.Replace(")", string.Empty), System.Globalization.NumberStyles.Integer))
        {
          try
          {
            // Parsing uses the application's format provider, not the current culture.
            tempValue = long.Parse(retValue.Replace(")", string.Empty), KDGlobal.FormatProvider);
          }
          catch (OverflowException)
          {
            // A number too large for a long becomes 0, so it passes only if 0 is inside the range.
            tempValue = 0; // value too big, so set to zero
          }
        }

        // Set before the range check, so input with no operation details, or inside the range, is
        // returned as parsed.
        returnValue = new TableItem(tempValue);

        if (_opDetails != null)
        {
          // Without a range (Max below 0) the value must lie from 0 to int.MaxValue.
          long startRange = 0;
          // Kept in a long so the comparison with the parsed long value cannot overflow.
          long endRange = int.MaxValue;
          switch (propertyName)
          {
            case ReferenceType.Reference1:
              {
                // Ref1
                if (_opDetails.Max_range_1 > -1)
                {
                  endRange = _opDetails.Max_range_1;
                  startRange = _opDetails.Min_range_1;
                }
              }
              break;
            case ReferenceType.Reference2:
              {
                // Ref2
                if (_opDetails.Max_range_2 > -1)
                {
                  endRange = _opDetails.Max_range_2;
                  startRange = _opDetails.Min_range_2;
                }
              }
              break;
          }
          // Both bounds are inclusive. With Min 1 and Max 99, "Item (42)" gives 42 and is kept.
          // "150" is out of range and "abc" gives 0, so both are rejected.
          if (endRange < tempValue || startRange > tempValue)
          {
            if (propertyName == ReferenceType.Reference1)
            {
              // The default is assigned before logging, so even if the property lookup in the log
              // line throws and is caught, the rejected value is not returned.
              returnValue = defaultValue;
              KDLogger.WriteEntry($"Error while validating {tempValue.ToString("0", KDGlobal.FormatProvider)} for {TypeDescriptor.GetProperties(operation)[propertyName.ToString()].DisplayName} with {operation}");
              // Shows the allowed range, not the rejected value; the rejected value only appears
              // in the log entry.
              KDLogger.ShowMessageBox("VALID RANGE", $" '{_opDetails.Min_range_1}' {LanguageManager.GetScreenText("TO")} '{_opDetails.Max_range_1}'");
            }
            else
            {
              returnValue = defaultValue;
              KDLogger.WriteEntry($"Error while validating {tempValue.ToString("0", KDGlobal.FormatProvider)} for {TypeDescriptor.GetProperties(operation)[propertyName.ToString()].DisplayName} with {operation}");
              KDLogger.ShowMessageBox("VALID RANGE", $" '{_opDetails.Min_range_2}' {LanguageManager.GetScreenText("TO")} '{_opDetails.Max_range_2}'");
            }
          }
        }
      }
      catch (NullReferenceException)
      {
      }
      catch (InvalidOperationException)
      {
      }
      catch (InvalidCastException)
      {
      }
      catch (ArgumentException)
      {
      }
      catch (FormatException)
      {
      }

      return returnValue;
    }

    public override void SetValue(object component, object value)
    {
      // Have to convert the value if not TableItem since we can only parse string into the correct value and we need type TableItem
      object val = value;
      // Values of other property types are passed to the base descriptor as given.
      if (_baseDescriptor.PropertyType == typeof(TableItem))
      {
        // The descriptor name must match a ReferenceType member, or Enum.Parse throws.
        val = FilterValue(_reference, (ReferenceType)Enum.Parse(typeof(ReferenceType), _baseDescriptor.Name), value.ToString(), (TableItem)_baseDescriptor.GetValue(component));
      }
      // For TableItem properties the current value was passed as the default, so rejected input
      // leaves the stored value unchanged.
      _baseDescriptor.SetValue(component, val);
    }

    public override bool ShouldSerializeValue(object component)
    {
      // Serialization follows the base descriptor, so the attribute and label changes here do not
      // affect what is saved.
      return _baseDescriptor.ShouldSerializeValue(component);
    }
  }
}
