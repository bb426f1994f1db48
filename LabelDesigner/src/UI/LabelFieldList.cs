/*
 * A user control holding an owner-drawn, multi-select list of field names. Callers add, remove,
 * rename, select and deselect entries by their text. It raises ListBoxSelectionChanged after a
 * mouse-up and after Tab or Shift+Tab moves the selection, and it passes arrow keys to listeners
 * through ListBoxKeyDown instead of handling them itself. SetApplicationData must be called before
 * items are drawn or SelectionMode is called, because both read m_ApplicationData.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace LabelDesigner.UI
{
	public class LabelFieldList : System.Windows.Forms.UserControl
	{
        /// <summary>
        /// Set only through SetApplicationData. Item drawing reads TempFontSize from it, and
        /// SelectionMode reads TouchMode.
        /// </summary>
        private ApplicationData m_ApplicationData;
		private System.ComponentModel.Container components = null;
		private System.Windows.Forms.ListBox fieldListBox;
        
		public void SetApplicationData(ApplicationData data)
        {
            m_ApplicationData = data;
        }
		#region Event ListBoxSelectionChanged Variable Declaration
		public event EventHandler ListBoxSelectionChanged;
		#endregion
		
		#region Event ListBoxKeyDown Variable Declaration
		public event EventHandler<KeyEventArgs> ListBoxKeyDown;
		#endregion
		
		#region Contructor()
		public LabelFieldList()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
		}
		#endregion
		
		#region Dispose()
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion
		
		#region Designer generated code
		private void InitializeComponent()
		{
            this.fieldListBox = new System.Windows.Forms.ListBox();
            this.SuspendLayout();
            // 
            // fieldListBox
            // 
            this.fieldListBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.fieldListBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.fieldListBox.HorizontalScrollbar = true;
            this.fieldListBox.Location = new System.Drawing.Point(0, 0);
            this.fieldListBox.Name = "fieldListBox";
            this.fieldListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended;
            this.fieldListBox.Size = new System.Drawing.Size(232, 407);
            this.fieldListBox.TabIndex = 0;
            this.fieldListBox.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.fieldListBox_DrawItem);
            this.fieldListBox.SelectedIndexChanged += new System.EventHandler(this.fieldListBox_SelectedIndexChanged);
            this.fieldListBox.MouseUp += new System.Windows.Forms.MouseEventHandler(this.fieldListBox_MouseUp);
            // 
            // LabelFieldList
            // 
            this.Controls.Add(this.fieldListBox);
            this.Name = "LabelFieldList";
            this.Size = new System.Drawing.Size(232, 408);
            this.Load += new System.EventHandler(this.LabelFieldList_Load);
            this.ResumeLayout(false);

		}
		#endregion
		
		#region AddField()
		/// <summary>
		/// Items.Contains compares strings with Equals, which is case-sensitive. "Name" and "name"
		/// can therefore both be added, while a second "Name" is ignored.
		/// </summary>
		public void AddField(string fieldName)
		{
			//do not add field if field name already exists
			if (!(fieldListBox.Items.Contains(fieldName)))
			{
				fieldListBox.Items.Add(fieldName);
			}
		}
		#endregion
		
		#region ClearFieldList()
		public void ClearFieldList()
		{
			fieldListBox.Items.Clear();
		}
		#endregion
		#region ClearFieldSelection()
		public void ClearFieldSelection()
		{
			fieldListBox.ClearSelected();
		}
		#endregion
		
		#region ReplaceListText()
		/// <summary>
		/// FindStringExact matches without regard to case and returns the first match. sourceValue
		/// must be in the list, because this method does not check for -1 the way DeleteField does.
		/// </summary>
		public void ReplaceListText(string sourceValue, string targetValue)
		{
			int idx = fieldListBox.FindStringExact(sourceValue);
			fieldListBox.Items[idx] = targetValue;
		}
		#endregion

		#region RetrieveSelectedItems()
		/// <summary>
		/// Returns the list box's own SelectedItems collection, which changes as the selection
		/// changes.
		/// </summary>
		public ListBox.SelectedObjectCollection RetrieveSelectedItems()
		{
			return fieldListBox.SelectedItems;
		}
		#endregion

        #region DeleteField()
		public void DeleteField(string value)
		{
			int idx = fieldListBox.FindStringExact(value);
			if (idx >= 0) //if exist
			{
				fieldListBox.Items.RemoveAt(idx);
			}
		}
		#endregion
       
#region SelectionMode()
 /// <summary>
 /// Touch mode uses MultiSimple, where each tap toggles one item without modifier keys. Otherwise
 /// MultiExtended uses Ctrl and Shift for multiple selection.
 /// </summary>
 public void SelectionMode()
        {
            if (m_ApplicationData.TouchMode)
            {
                fieldListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple;
            }
            else 
            {
                fieldListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended;
            }

        }
#endregion 
		#region SelectField()
		/// <summary>
		/// Changes the selection from code. value must be in the list, because FindStringExact
		/// returns -1 when it is missing.
		/// </summary>
		public void SelectField(string value)
		{
			int idx = fieldListBox.FindStringExact(value);
			if (fieldListBox.GetSelected(idx) == false)
			{
				fieldListBox.SetSelected(idx, true);
			}
		}
		#endregion
		
		#region DeselectField()
		public void DeselectField(string value)
		{
			int idx = fieldListBox.FindStringExact(value);
			if (fieldListBox.GetSelected(idx) == true)
			{
				fieldListBox.SetSelected(idx, false);
			}
		}
		#endregion
		
		#region OnListBoxSelectionChanged()
		protected virtual void OnListBoxSelectionChanged()
		{
			if (ListBoxSelectionChanged != null)
			{
				ListBoxSelectionChanged(this, EventArgs.Empty);
			}
		}
		#endregion
		
		#region fieldListBox_SelectedIndexChanged()
		/// <summary>
		/// Left empty on purpose: selection changes are reported only from mouse-up and keyboard
		/// handling. Selections made through SelectField or DeselectField therefore do not raise
		/// ListBoxSelectionChanged.
		/// </summary>
		private void fieldListBox_SelectedIndexChanged(object sender, EventArgs e)
		{
		}
		#endregion
		
		#region  fieldListBox_MouseUp()
		private void fieldListBox_MouseUp(object sender, MouseEventArgs e)
		{
			OnListBoxSelectionChanged();
		}
		#endregion
		
		#region fieldListBox_DrawItem()
		/// <summary>
		/// The index is -1 when the list has nothing to draw. Selected items are drawn as white
		/// text on navy, and other items as black text on white. A new Arial font sized from
		/// TempFontSize is created for each item drawn.
		/// </summary>
		private void fieldListBox_DrawItem(Object sender, DrawItemEventArgs e)
		{
			//ignore invalid selections
			if (e.Index < 0)
			{
				return;
			}
			
			
			SolidBrush aBrush;
			
			// Draw the background of the ListBox control for each item
			if ((e.State & DrawItemState.Selected) == DrawItemState.Selected)
			{
				
				aBrush = new SolidBrush(Color.Navy);
				e.Graphics.FillRectangle(aBrush, e.Bounds);
				aBrush.Dispose();
				aBrush = new SolidBrush(Color.White);
				e.Graphics.DrawString(fieldListBox.Items[e.Index].ToString(), new System.Drawing.Font("Arial", m_ApplicationData.TempFontSize), aBrush, e.Bounds);
				aBrush.Dispose();
				
			}
			else //unselected
			{
				aBrush = new SolidBrush(Color.White);
				e.Graphics.FillRectangle(aBrush, e.Bounds);
				aBrush.Dispose();
				aBrush = new SolidBrush(Color.Black);
				e.Graphics.DrawString(fieldListBox.Items[e.Index].ToString(), new System.Drawing.Font("Arial", m_ApplicationData.TempFontSize), aBrush, e.Bounds);
				aBrush.Dispose();
			}
		}
		#endregion

        private void LabelFieldList_Load(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// This flag is separate from m_ApplicationData.TouchMode, which SelectionMode reads.
        /// Setting it only changes row height.
        /// </summary>
        private bool touchMode = false;
        public bool TouchMode
        {
            get { return touchMode; }
            set
            {
                if (value != touchMode)
                {
                    touchMode = value;


                    // The list is OwnerDrawFixed, so ItemHeight applies to every row: 32 pixels
                    // for touch and 14 otherwise. Setting the same value again does nothing.
                    if (value)
                    {
                        fieldListBox.ItemHeight = 32;

                    }
                    else
                    {
                        fieldListBox.ItemHeight = 14;

                    }
                }
            }
        }
		#region ProcessCmdKey()
		[System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags = System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)]
		protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
		{
			if (fieldListBox.Items.Count > 0)
			{
				// Keys.Back (8) combined with Keys.LButton (1) gives 9, the value of Keys.Tab, so
				// this branch matches Shift+Tab.
				if ((keyData.Equals(Keys.Shift | Keys.Back | Keys.LButton)))
				{
					
					// Shift+Tab collapses the selection to the item before the lowest selected one
					// and wraps from the first item to the last. With nothing selected (index -1)
					// the selection is left unchanged, but the event is still raised and the key
					// is consumed.
					if (fieldListBox.SelectedIndex > 0)
					{
						int idx = fieldListBox.SelectedIndex;
						fieldListBox.ClearSelected();
						fieldListBox.SetSelected(idx - 1, true);
					}
					else if (fieldListBox.SelectedIndex == 0)
					{
						fieldListBox.ClearSelected();
						fieldListBox.SetSelected(fieldListBox.Items.Count - 1, true);
					}
					OnListBoxSelectionChanged();
					
					return true;
				}
				else if (keyData.Equals(Keys.Tab))
				{
					
					
					// Tab moves forward and wraps. For example, with 5 items a selection at index
					// 2 moves to 3, and one at index 4 moves to 0.
					if ((fieldListBox.SelectedIndex >= 0) && (fieldListBox.SelectedIndex < fieldListBox.Items.Count - 1))
					{
						int idx = fieldListBox.SelectedIndex;
						fieldListBox.ClearSelected();
						fieldListBox.SetSelected(idx + 1, true);
					}
					else if (fieldListBox.SelectedIndex == fieldListBox.Items.Count - 1)
					{
						fieldListBox.ClearSelected();
						fieldListBox.SetSelected(0, true);
					}
					OnListBoxSelectionChanged();
					
					return true;
				}
				else if ((keyData.Equals(Keys.Down)) || (keyData.Equals(Keys.Right)))
				{
					
					// Arrow keys are passed to listeners and consumed, so the list box does not
					// move its own selection for them.
					OnListBoxKeyDown(new KeyEventArgs(keyData));
					return true;
				}
				else if ((keyData.Equals(Keys.Up)) || (keyData.Equals(Keys.Left)))
				{
					
					OnListBoxKeyDown(new KeyEventArgs(keyData));
					return true;
				}
			}
			
			// Any other key, and every key when the list is empty, goes through normal processing.
			return base.ProcessCmdKey(ref msg, keyData);
		}
		#endregion
		
		#region OnListBoxKeyDown()
		protected virtual void OnListBoxKeyDown(KeyEventArgs e)
		{
			if (ListBoxKeyDown != null)
			{
				ListBoxKeyDown(this, e);
			}
		}
		#endregion
	}//End class LabelFieldList
}
