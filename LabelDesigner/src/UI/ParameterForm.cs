/*
 * Shows a dialog where the user picks an input type for a FieldAttributes and enters a value for
 * it, either in a list box or a text box. The caller builds the form with ApplicationData, then
 * calls SetAttribute before showing it, because every handler reads attribute and inputAttribute.
 * SetAttribute fills the type combo from the attribute's choice keys, then calls
 * UpdateVisibleControl, which sets up the value control for the chosen type; each later type
 * change runs it again. Done writes the value to both the inner and outer attributes, and the
 * caller reads the results through SelectedType and SelectedValue. With TouchMode on, clicks open
 * TouchControls pickers, which set selectedValue directly.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;

namespace LabelDesigner.UI
{
  /// <summary>
  /// Form to gather values filled in at run or print time.
  /// </summary>
  public class ParameterForm : Form
  {
    private System.Windows.Forms.Button cancelButton;
    private System.Windows.Forms.Button doneButton;
    System.Windows.Forms.Label typeLabel;
    System.Windows.Forms.ComboBox typeComboBox;
    private System.Windows.Forms.ListBox inputListBox;
    private System.Windows.Forms.GroupBox valueGroupBox;
    private System.Windows.Forms.TextBox inputTextBox;
    /// <summary>Required designer variable.</summary>
    private System.ComponentModel.Container components;
    /// <summary>
    /// Outer attribute given to SetAttribute; it supplies the choice keys and receives the final
    /// Value on Done.
    /// </summary>
    FieldAttributes                         attribute;
    /// <summary>
    /// Attributes for the current choice; it stays null until SetAttribute assigns it, and
    /// UpdateVisibleControl returns early while it is null.
    /// </summary>
    OrderedKeyCollection                    inputAttributes;
    /// <summary>
    /// First entry of inputAttributes; its type picks the control shown, and it converts between
    /// screen text and stored values.
    /// </summary>
    FieldAttributes                         inputAttribute;
    /// <summary>
    /// Result exposed through SelectedValue; it is set by Done or by the touch handlers and stays
    /// empty otherwise.
    /// </summary>
    string                                  selectedValue = "";
    /// <summary>
    /// Choice key matching the combo's current index, set in UpdateVisibleControl.
    /// </summary>
    string                                  selectedType = "";
    bool                                    touchMode = false;
    TraceLog                                traceLog = new TraceLog ("ParameterForm");

    ApplicationData m_ApplicationData;
    TouchControls   m_TouchControls;

    public ParameterForm(ApplicationData  data)
    {
      m_ApplicationData = data;
      // The cast yields null unless TouchControls is of this type, and the touch handlers use it
      // without a check.
      m_TouchControls = m_ApplicationData.TouchControls as TouchControls;
      InitializeComponent();
      // These run after InitializeComponent so they replace the designer's default English texts.
      valueGroupBox.Text    = m_ApplicationData.LanguageResource.GetString ("Parameter Values");
      doneButton.Text       = m_ApplicationData.LanguageResource.GetString ("&Done");
      cancelButton.Text     = m_ApplicationData.LanguageResource.GetString ("&Cancel");
      typeLabel.Text        = m_ApplicationData.LanguageResource.GetString ("Input Type");
      this.Text             = m_ApplicationData.LanguageResource.GetString ("Parameter Selection");
    } /* ParameterForm() */
    
    
    /// <summary>
    /// Disposes the designer container only when disposing is true, then lets the base form release
    /// its own resources.
    /// </summary>
    protected override void Dispose( bool disposing )
    {
      if( disposing )
      {
        if (components != null) 
        {
          components.Dispose();
        }
      }
      base.Dispose( disposing );
    } /* Dispose() */

		#region Windows Form Designer generated code
    private void InitializeComponent()
    {
      this.cancelButton     = new System.Windows.Forms.Button();
      this.doneButton       = new System.Windows.Forms.Button();
      this.typeLabel        = new System.Windows.Forms.Label();
      this.typeComboBox     = new System.Windows.Forms.ComboBox();
      this.inputListBox     = new System.Windows.Forms.ListBox();
      this.valueGroupBox    = new System.Windows.Forms.GroupBox();
      this.inputTextBox     = new System.Windows.Forms.TextBox();
      this.valueGroupBox.SuspendLayout();
      this.SuspendLayout();
			// 
			// cancelButton
			// 
			this.cancelButton.Anchor              = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
			this.cancelButton.AutoEllipsis        = true;
			this.cancelButton.DialogResult        = System.Windows.Forms.DialogResult.Cancel;
			this.cancelButton.Location            = new System.Drawing.Point(200, 240);
			this.cancelButton.Name                = "cancelButton";
			this.cancelButton.Size                = new System.Drawing.Size(75, 23);
			this.cancelButton.TabIndex            = 3;
			this.cancelButton.Text                = "&Cancel";
			this.cancelButton.Click              += new System.EventHandler(this.cancelButton_Click);
			// 
			// doneButton
			// 
			this.doneButton.Anchor                = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
			this.doneButton.AutoEllipsis          = true;
			this.doneButton.DialogResult          = System.Windows.Forms.DialogResult.OK;
			this.doneButton.Location              = new System.Drawing.Point(96, 240);
			this.doneButton.Name                  = "doneButton";
			this.doneButton.Size                  = new System.Drawing.Size(75, 23);
			this.doneButton.TabIndex              = 2;
			this.doneButton.Text                  = "&Done";
			this.doneButton.Click                += new System.EventHandler(this.doneButton_Click);
			// 
			// typeLabel
			// 
			this.typeLabel.AutoEllipsis           = true;
			this.typeLabel.Location               = new System.Drawing.Point(8 , 16);
			this.typeLabel.Name                   = "typeLabel";
			this.typeLabel.Size                   = new System.Drawing.Size(100 , 23);
			this.typeLabel.TabIndex               = 11;
			this.typeLabel.Text                   = "Input Type";
			this.typeLabel.TextAlign              = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// typeComboBox
			// 
			this.typeComboBox.DropDownStyle       = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.typeComboBox.ItemHeight          = 13;
			this.typeComboBox.Location            = new System.Drawing.Point(120, 16);
			this.typeComboBox.Name                = "typeComboBox";
			this.typeComboBox.Size                = new System.Drawing.Size(152 , 21);
			this.typeComboBox.TabIndex            = 0;
			this.typeComboBox.SelectedIndexChanged+= new System.EventHandler(this.typeComboBox_SelectedIndexChanged);
			this.typeComboBox.Click              += new System.EventHandler(this.typeComboBox_Click);
			// 
			// inputListBox
			// 
			this.inputListBox.Location            = new System.Drawing.Point(8, 16);
			this.inputListBox.Name                = "inputListBox";
			this.inputListBox.Size                = new System.Drawing.Size(248, 147);
			this.inputListBox.Sorted              = true;
			this.inputListBox.TabIndex            = 1;
			this.inputListBox.Visible             = false;
			this.inputListBox.SelectedIndexChanged+= new System.EventHandler(this.inputListBox_SelectedIndexChanged);
			this.inputListBox.MouseDown          += new System.Windows.Forms.MouseEventHandler(this.inputListBox_MouseDown);
			// 
			// valueGroupBox
			// 
			this.valueGroupBox.BackColor          = System.Drawing.SystemColors.Control;
			this.valueGroupBox.Controls.Add(this.inputTextBox);
			this.valueGroupBox.Controls.Add(this.inputListBox);
			this.valueGroupBox.Location           = new System.Drawing.Point(8, 56);
			this.valueGroupBox.Name               = "valueGroupBox";
			this.valueGroupBox.Size               = new System.Drawing.Size(264, 176);
			this.valueGroupBox.TabIndex           = 1;
			this.valueGroupBox.TabStop            = false;
			this.valueGroupBox.Text               = "Parameter Values";
			// 
			// inputTextBox
			// 
			this.inputTextBox.Location            = new System.Drawing.Point(8, 16);
			this.inputTextBox.Name                = "inputTextBox";
			this.inputTextBox.Size                = new System.Drawing.Size(248, 20);
			this.inputTextBox.TabIndex            = 0;
			this.inputTextBox.MouseDown          += new System.Windows.Forms.MouseEventHandler(this.inputTextBox_MouseDown);
			// 
			// ParameterForm
			// 
			this.AcceptButton                     = this.doneButton;
			this.AutoScaleBaseSize                = new System.Drawing.Size(5, 13);
			this.CancelButton                     = this.cancelButton;
			this.ClientSize                       = new System.Drawing.Size(280 , 271);
			this.ControlBox                       = false;
      this.Controls.Add(this.valueGroupBox);
      this.Controls.Add(this.typeComboBox);
      this.Controls.Add(this.typeLabel);
			this.Controls.Add(this.cancelButton);
			this.Controls.Add(this.doneButton);
			this.DoubleBuffered                   = true;
			this.FormBorderStyle                  = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
			this.MaximizeBox                      = false;
			this.MinimizeBox                      = false;
			this.Name                             = "ParameterForm";
			this.ShowInTaskbar                    = false;
			this.StartPosition                    = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text                             = "Parameter Selection";

      this.valueGroupBox.ResumeLayout(false);
      this.valueGroupBox.PerformLayout();
      this.ResumeLayout(false);
    } /* InitializeComponent() */
		#endregion Windows Form Designer generated code

    private void doneButton_Click(object sender, System.EventArgs e)
    {
      string   inputString;

      // In touch mode the on-screen pickers have already set selectedValue, so the dialog just
      // closes and neither Value is written here. The button's DialogResult of OK is what the
      // caller sees.
      if (TouchMode)
      {
        this.Close ();
        return;
      }
      // Which control is visible tells which type UpdateVisibleControl last set up, so it decides
      // where the value is read from.
      if (inputListBox.Visible == true)
      {
        inputString = (string) inputListBox.SelectedItem;
        // The list shows screen text, so it is converted back to the stored value before being
        // saved.
        selectedValue = inputAttribute.ConvertScreenValue (inputString);
        inputAttribute.Value = selectedValue;
      }
      else
      {
        // Text box input is stored as typed, with no screen-to-stored conversion, unlike the list
        // path.
        selectedValue = inputTextBox.Text;
        inputAttribute.Value = selectedValue;
      }
      // The outer attribute gets the same value as the inner one, so the caller sees the edit on
      // the object it passed in.
      attribute.Value = selectedValue;
    } /* doneButton_Click() */

    
    /// <summary>
    /// Closes with DialogResult Cancel, and no attribute Value is written; a value picked earlier
    /// through a touch picker stays in selectedValue.
    /// </summary>
    private void cancelButton_Click(object sender, System.EventArgs e)
    {
      this.Close();
    } /* cancelButton_Click() */


    /// <summary>
    /// Must be called before the form is shown; it stores the attribute, loads the type choices and
    /// builds the value controls for the selected type.
    /// </summary>
    public void SetAttribute (FieldAttributes attribute)
    { 
      string aString;

      this.attribute = attribute;

      // Load combo with available choices.
      typeComboBox.BeginUpdate();
      typeComboBox.Items.Clear();
      // Display texts are added in ChoiceKeys order, which UpdateVisibleControl relies on to map
      // an index back to a key.
      foreach (string key in attribute.ChoiceKeys())
      {
        aString = attribute.Choice (key);
        // With no type chosen yet, the first choice key becomes the default.
        if (string.IsNullOrEmpty (attribute.SelectedType))
        {
          attribute.SelectedType = key;
        }
        typeComboBox.Items.Add (aString);
      }
      if (string.IsNullOrEmpty (attribute.Value))
      {
        // This needs at least one choice; SelectedIndex 0 on an empty combo throws.
        typeComboBox.SelectedIndex = 0;
      }
      else
      {
        // With a stored value, the combo shows the display text of the SelectedType already
        // chosen, not the first choice.
        typeComboBox.SelectedItem = attribute.Choice (attribute.SelectedType);
      }
      typeComboBox.EndUpdate();
      
      // While inputAttributes is still null on the first call, the SelectedIndexChanged fired
      // above returns early. The controls are set up here, after inputAttributes is assigned.
      inputAttributes = attribute.AttributesForChoice (attribute.SelectedType);
      UpdateVisibleControl();

    } /* SetAttribute() */
    
    /// <summary>
    /// Rebuilds the value area for the selected type. Enumeration, TableRef, Select and Bool get a
    /// filled list box, FixedString gets a read-only text box, and any other type gets an editable
    /// text box. For example, if ChoiceKeys gives [a, b, c] and the combo index is 2, selectedType
    /// becomes "c".
    /// </summary>
    private void UpdateVisibleControl()
    {
      if (inputAttributes == null)
      {
        return;
      }
      ICollection keyList = attribute.ChoiceKeys();
      // The combo is unsorted and filled in ChoiceKeys order, so its index maps straight to a key.
      // This relies on ChoiceKeys returning an ArrayList in that same order.
      selectedType = (string)((ArrayList)keyList)[typeComboBox.SelectedIndex];
      inputAttributes = attribute.AttributesForChoice (selectedType);

      // Only the first attribute of the chosen input type decides which control is shown.
      inputAttribute = (FieldAttributes) inputAttributes[0];
      if (inputAttribute.AttributeType == FieldAttributeType.Enumeration
       || inputAttribute.AttributeType == FieldAttributeType.TableRef
       || inputAttribute.AttributeType == FieldAttributeType.Select
       || inputAttribute.AttributeType == FieldAttributeType.Bool)
      {
        inputListBox.Visible = true;
        inputTextBox.Visible = false;
        inputListBox.Items.Clear();
        // The current value is copied in first so RetrieveScreenValue can preselect the matching
        // list entry.
        inputAttribute.Value  = attribute.Value;
        foreach (string aString in inputAttribute.ValueList())
        {
          traceLog.WriteInfo (aString);
          inputListBox.Items.Add (aString);
        }
        // The list box is sorted, so its order can differ from ValueList; selection is by text,
        // not index.
        inputListBox.SelectedItem = inputAttribute.RetrieveScreenValue();
        return;
      }
      if (inputAttribute.AttributeType == FieldAttributeType.FixedString)
      {
        // A fixed string is shown for reference but cannot be edited.
        inputTextBox.Enabled = false;
        inputListBox.Visible = false;
        inputTextBox.Visible = true;
        inputTextBox.Text    = inputAttribute.Value;
        return;
      }
      // The text box is enabled again here because an earlier FixedString type may have disabled
      // it.
      inputTextBox.Enabled = true;
      inputListBox.Visible = false;
      inputTextBox.Visible = true;
      inputTextBox.Text    = inputAttribute.Value;
    } /* UpdateVisibleControl() */

    /// <summary>
    /// Each type change rebuilds the value controls for the newly selected key.
    /// </summary>
    private void typeComboBox_SelectedIndexChanged (object sender, System.EventArgs e)
    {
      UpdateVisibleControl();
    } /* typeComboBox_SelectedIndexChanged() */

    private void inputListBox_SelectedIndexChanged (object sender, System.EventArgs e)
    {
    } /* inputListBox_SelectedIndexChanged() */

    /// <summary>
    /// In touch mode, this shows the outer attribute's value list in a picker, titled with the
    /// translated screen name and passed the current screen value. Outside touch mode the normal
    /// drop-down handles the click.
    /// </summary>
    private void typeComboBox_Click (object sender, System.EventArgs e)
    {
      string              titleString;
      ArrayList           valueList;

      if (TouchMode)
      {
        valueList = attribute.ValueList();
        titleString = attribute.RetrieveScreenValue();
        m_TouchControls.ShowCombo (valueList, m_ApplicationData.LanguageResource.GetString(attribute.ScreenName), titleString);
        // Setting SelectedItem raises SelectedIndexChanged, which rebuilds the value controls for
        // the new type.
        typeComboBox.SelectedItem = m_TouchControls.Value;
        // inputAttribute now belongs to the new type, because the SelectedIndexChanged event
        // rebuilt it.
        selectedValue = inputAttribute.Value;
      }
    } /* typeComboBox_Click() */

    /// <summary>
    /// In touch mode, this copies the list's current items, in the list's sorted order, into a
    /// picker and selects the one chosen.
    /// </summary>
    private void inputListBox_MouseDown (object sender, System.Windows.Forms.MouseEventArgs e)
    {
      string              titleString;
      ArrayList           valueList = new ArrayList();

      if (TouchMode)
      {
        foreach (string aString in inputListBox.Items)
        {
          valueList.Add (aString);
        }
        titleString = attribute.RetrieveScreenValue();
        m_TouchControls.ShowCombo (valueList, m_ApplicationData.LanguageResource.GetString(attribute.ScreenName), titleString);
        inputListBox.SelectedItem = m_TouchControls.Value;
        // The picked screen text is converted to its stored form, as Done does for the list path.
        selectedValue = inputAttribute.ConvertScreenValue (m_TouchControls.Value);
      }
    } /* inputListBox_MouseDown() */

    /// <summary>
    /// In touch mode, this opens the on-screen keyboard, writes its result into the text box and
    /// stores the converted value.
    /// </summary>
    private void inputTextBox_MouseDown (object sender, System.Windows.Forms.MouseEventArgs e)
    {
      string              titleString;

      if (TouchMode)
      {
        titleString = attribute.RetrieveScreenValue();
        m_TouchControls.ShowKeys (m_ApplicationData.LanguageResource.GetString(attribute.ScreenName), titleString);
        inputTextBox.Text = m_TouchControls.Value;
        selectedValue = inputAttribute.ConvertScreenValue (m_TouchControls.Value);
      }
    } /* inputTextBox_MouseDown() */

    
    /// <summary>
    /// The choice key last selected; it is empty until UpdateVisibleControl has run with
    /// inputAttributes set.
    /// </summary>
    public string SelectedType
    {
      get {return selectedType;}
    }

    /// <summary>
    /// Empty string until Done or a touch picker sets it.
    /// </summary>
    public string SelectedValue
    {
      get {return selectedValue;}
    }

    /// <summary>
    /// Set this before showing the form; it switches clicks to the TouchControls pickers and makes
    /// Done close without reading the controls.
    /// </summary>
    public bool TouchMode
    {
      get { return touchMode;}
      set { touchMode = value;}
    }
  } /* class ParameterForm */
} /* LabelDesigner.UI */
