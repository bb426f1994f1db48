/*
 * Presents one modal dialog that edits a single string through one of five on-screen input pads: a
 * numeric keypad, a list of choices, a letter keyboard, an integer pad and a decimal pad, all
 * pages of one tab control. Each public Show method resets the window frame and size for its mode,
 * pushes the starting text through the Value setter into every display, selects its page by index,
 * blocks in ShowDialog, and then copies that page's display text back into the field the Value
 * getter returns. While the dialog is open, key handlers append to or trim the active display,
 * using the bounds and decimal places the Show method stored and a Selected flag that makes the
 * first key replace the preset text. The letter keyboard keeps shift, caps and the current layout
 * in fields, and UpdateKeyboard relabels the keys from those whenever one of them changes. The
 * constructor must run first, since it builds the controls and the ordered key lists that
 * relabelling depends on.
 */
using System;
using System.Collections;
using System.Globalization;

namespace LabelDesigner
{
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// Touch Control Form
    /// </summary>
    public class TouchControls : Form
    {
        /// <summary>
        /// Done and Cancel have no Click handlers; their DialogResult values alone end ShowDialog,
        /// as the pad OK keys do in the MP modes.
        /// </summary>
        private Button doneButton;
        private Button cancelButton;
        /// <summary>
        /// Its SelectedIndex is the only mode switch; the empty SelectedIndexChanged handler takes
        /// no part in it.
        /// </summary>
        private TabControl tabControl1;
        private TabPage numericTab;
        private TabPage comboTab;
        private TabPage alphaTab;
        /// <summary>
        /// Parent of every control on the letter keyboard page, including its display textBox1 and
        /// the five hidden symbol keys.
        /// </summary>
        private Panel LeftPanel;
        /// <summary>
        /// Space bar with no label; it is wired to space_Click rather than alphaKey_Click, so its
        /// empty text is never read as a character.
        /// </summary>
        private Button button27;
        /// <summary>
        /// Simple-style combo whose list and edit area both stay visible; ShowCombo refills its
        /// items on every call and ComboBox1_DrawItem paints each row.
        /// </summary>
        private ComboBox comboBox1;
        private Panel panel1;
        private GroupBox groupBox1;
        /// <summary>
        /// These three toggles set keyboardLayout to ALPHA, EXTENDED or SYSMBOLS; the chosen one
        /// gets the Popup flat style and the other two go back to System.
        /// </summary>
        private Button lettersToggle;
        private Button foreignToggle;
        private Button numbersToggle;
        /// <summary>
        /// Backspace of the letter keyboard; the MP setup methods hide it and StartupSetting shows
        /// it again, although it sits on a page those modes never select.
        /// </summary>
        private Button backSpacebutton;

        /// <summary>
        /// Whether shift is active
        /// </summary>
        private bool shift;

        /// <summary>
        /// Whether caps lock is active
        /// </summary>
        private bool caps;

        /// <summary>
        /// The current keyboard layout
        /// </summary>
        private KeyboardLayout keyboardLayout;

        /// <summary>
        /// Backspace of the numeric tab, handled by numberBackSpace_Click; it shares imageList1
        /// with the keyboard backspace.
        /// </summary>
        private Button button40;
        /// <summary>
        /// The first character of this key has code 46, so numberKey_Click applies the
        /// decimal-place rules to it and skips the range check.
        /// </summary>
        private Button pointNumButton;
        /// <summary>
        /// The comma key is not code 46, so numberKey_Click appends it under the digit rules and
        /// then runs the range check on the result.
        /// </summary>
        private Button commaNumButton;
        /// <summary>
        /// Numeric tab digits append their label as typed; these ten are also collected into
        /// numericKeys in 0 to 9 order by the constructor.
        /// </summary>
        private Button zeroNumButton;
        private Button nineNumButton;
        private Button eightNumButton;
        private Button sevenNumButton;
        private Button sixNumButton;
        private Button fiveNumButton;
        private Button fourNumButton;
        private Button threeNumButton;
        private Button twoNumButton;
        private Button oneNumButton;
        private Button comabutton;
        /// <summary>
        /// Digit-row keys of the letter keyboard; the designer text is only the starting label,
        /// since UpdateKeyboard rewrites each one from its position in alphaNumKeys.
        /// </summary>
        private Button button9;
        private Button button8;
        private Button button7;
        private Button button6;
        private Button button5;
        private Button button4;
        private Button button3;
        private Button button2;
        private Button button1;
        /// <summary>
        /// Letter keys are declared in no alphabetic order; what decides each label is the key's
        /// index in alphaKeys, not its field name or its place on screen.
        /// </summary>
        private Button pbutton;
        private Button mbutton;
        private Button nbutton;
        private Button bbutton;
        private Button vbutton;
        private Button cbutton;
        private Button xbutton;
        private Button zbutton;
        private Button lbutton;
        private Button kbutton;
        private Button jbutton;
        private Button hbutton;
        private Button gbutton;
        private Button fbutton;
        private Button dbutton;
        private Button sbutton;
        private Button abutton;
        private Button obutton;
        private Button ibutton;
        private Button ubutton;
        private Button ybutton;
        private Button tbutton;
        private Button rbutton;
        private Button ebutton;
        private Button buttonw;
        private Button buttonq;
        /// <summary>
        /// Caps toggle handled by capsbutton_Click; the numbers toggle disables it and the other
        /// two layout toggles enable it again.
        /// </summary>
        private Button capsbutton;
        private Button button0;
        /// <summary>
        /// Shift toggle; the layout toggles enable and disable it together with caps.
        /// </summary>
        private Button shiftButton;
        private Button dotbutton;
        /// <summary>
        /// The five symbol keys start hidden with the designer label; only the SYSMBOLS layout
        /// gives them table labels, so in EXTENDED, which also shows them, they keep whatever they
        /// showed last.
        /// </summary>
        private Button symbol2Button;
        private Button symbol1Button;
        private Button symbol5Button;
        private Button symbol4Button;
        private Button symbol3Button;
        /// <summary>
        /// Source of the backspace image for both the numeric and the keyboard backspace keys.
        /// </summary>
        private ImageList imageList1;
        private Panel panel2;
        /// <summary>
        /// Holds the decimal pad keys; like groupBox3 it has no caption, so the Load handler leaves
        /// it alone.
        /// </summary>
        private GroupBox groupBox2;
        /// <summary>
        /// Backspace image shared by the integer and decimal pads.
        /// </summary>
        private ImageList imageList2;
        /// <summary>
        /// Image for the decimal pad's tall enter key, the only control that uses it.
        /// </summary>
        private ImageList imageList3;
        private System.ComponentModel.IContainer components;
        private TabPage mpDecimalTab;
        private TabPage mpIntegerTab;
        /// <summary>
        /// Holds the integer pad: digits 0 to 9, a backspace and an OK key, with no point key.
        /// </summary>
        private GroupBox groupBox3;
        /// <summary>
        /// No Click handler; it closes the dialog only through its DialogResult of OK.
        /// </summary>
        private Button mpEnterIntButton;
        private Button mpBackspaceIntButton;
        private Button mpZeroIntButton;
        private Button mpNineIntButton;
        private Button mpEightIntButton;
        private Button mpSevenIntButton;
        private Button mpSixIntButton;
        private Button mpFiveIntButton;
        private Button mpFourIntButton;
        private Button mpThreeIntButton;
        private Button mpTwoIntButton;
        private Button mpOneIntButton;

        /// <summary>
        /// The minimum value
        /// </summary>
        private long minimumValue;

        /// <summary>
        /// The maximum value
        /// </summary>
        private long maximumValue;

        /// <summary>
        /// Enter key of the decimal pad, twice the height of the digit keys; like the integer OK
        /// key it ends the dialog only through DialogResult OK.
        /// </summary>
        private Button mpEnterDecButton;
        private Button mpBackspaceDecButton;
        /// <summary>
        /// Its label has code 46, which mpDecimalKey_Click treats as the point when limiting
        /// fraction digits and when deciding to skip the range check.
        /// </summary>
        private Button mpPointDecButton;
        /// <summary>
        /// The only two-character key on the decimal pad, which is why the decimal handler trims by
        /// senderText.Length instead of by one character.
        /// </summary>
        private Button mpDoubleZeroDecButton;
        private Button mpZeroDecButton;
        private Button mpNineDecButton;
        private Button mpEightDecButton;
        private Button mpSevenDecButton;
        private Button mpSixDecButton;
        private Button mpFiveDecButton;
        private Button mpFourDecButton;
        private Button mpThreeDecButton;
        private Button mpTwoDecButton;
        private Button mpOneDecButton;
        /// <summary>
        /// Display of the numeric tab; ShowNumbers seeds it through Value and reads its Text back
        /// as the result.
        /// </summary>
        private LabelDesigner.UI.LabelControl numberLabel;
        /// <summary>
        /// Display of the letter keyboard; in this form its text changes only through Value and the
        /// keyboard's key, space and backspace handlers.
        /// </summary>
        private LabelDesigner.UI.LabelControl textBox1;
        /// <summary>
        /// Display of the decimal pad, read back by ShowMPDecimal after the dialog closes.
        /// </summary>
        private LabelDesigner.UI.LabelControl mpDecimalLabel;
        /// <summary>
        /// Display of the integer pad, read back by ShowMPInteger after the dialog closes.
        /// </summary>
        private LabelDesigner.UI.LabelControl mpIntegerLabel;

        /// <summary>
        /// The decimal places
        /// </summary>
        private int decimalPlaces;

        /// <summary>
        /// The application data
        /// </summary>
        private ApplicationData m_ApplicationData;

        /// <summary>
        /// The value
        /// </summary>
        private string value = string.Empty;

        /// <summary>
        /// The numeric keys
        /// </summary>
        private ArrayList numericKeys = new ArrayList();

        /// <summary>
        /// The alpha keys
        /// </summary>
        private ArrayList alphaKeys = new ArrayList();

        /// <summary>
        /// The alpha num keys
        /// </summary>
        private ArrayList alphaNumKeys = new ArrayList();

        /// <summary>
        /// The extended range
        /// </summary>
        private int[] extendedRange =
            { 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 58, 59, 60, 61, 62, 63, 64, 123, 124, 125, 126 };

        /// <summary>
        /// Initializes a new instance of the <see cref="TouchControls"/> class.
        /// </summary>
        /// <param name="data">The data.</param>
        public TouchControls(ApplicationData data)
        {
            // Stored first because the caption lookups just below dereference it; a null data
            // makes the first GetString call throw NullReferenceException.
            this.m_ApplicationData = data;
            // This must come before every line below, because the control fields are null until it
            // creates them.
            this.InitializeComponent();
            this.cancelButton.Text = this.m_ApplicationData.LanguageResource.GetString("Cancel");
            this.doneButton.Text = this.m_ApplicationData.LanguageResource.GetString("Done");
            // Clears the designer's sample text so the numeric display is blank until a Show
            // method sets Value.
            this.numberLabel.Text = string.Empty;
            // With OwnerDrawFixed the items are drawn only by this handler.
            this.comboBox1.DrawItem += this.ComboBox1_DrawItem;
            this.comboBox1.DrawMode = DrawMode.OwnerDrawFixed;
            // UpdateKeyboard relabels keys by their position in alphaKeys and alphaNumKeys.
            // alphaKeys must therefore stay in A to Z order and alphaNumKeys in the order 1 to 9
            // then 0.
            this.numericKeys.Add(this.zeroNumButton);
            this.numericKeys.Add(this.oneNumButton);
            this.numericKeys.Add(this.twoNumButton);
            this.numericKeys.Add(this.threeNumButton);
            this.numericKeys.Add(this.fourNumButton);
            this.numericKeys.Add(this.fiveNumButton);
            this.numericKeys.Add(this.sixNumButton);
            this.numericKeys.Add(this.sevenNumButton);
            this.numericKeys.Add(this.eightNumButton);
            this.numericKeys.Add(this.nineNumButton);
            this.alphaKeys.Add(this.abutton);
            this.alphaKeys.Add(this.bbutton);
            this.alphaKeys.Add(this.cbutton);
            this.alphaKeys.Add(this.dbutton);
            this.alphaKeys.Add(this.ebutton);
            this.alphaKeys.Add(this.fbutton);
            this.alphaKeys.Add(this.gbutton);
            this.alphaKeys.Add(this.hbutton);
            this.alphaKeys.Add(this.ibutton);
            this.alphaKeys.Add(this.jbutton);
            this.alphaKeys.Add(this.kbutton);
            this.alphaKeys.Add(this.lbutton);
            this.alphaKeys.Add(this.mbutton);
            this.alphaKeys.Add(this.nbutton);
            this.alphaKeys.Add(this.obutton);
            this.alphaKeys.Add(this.pbutton);
            this.alphaKeys.Add(this.buttonq);
            this.alphaKeys.Add(this.rbutton);
            this.alphaKeys.Add(this.sbutton);
            this.alphaKeys.Add(this.tbutton);
            this.alphaKeys.Add(this.ubutton);
            this.alphaKeys.Add(this.vbutton);
            this.alphaKeys.Add(this.buttonw);
            this.alphaKeys.Add(this.xbutton);
            this.alphaKeys.Add(this.ybutton);
            this.alphaKeys.Add(this.zbutton);
            // The SYSMBOLS layout starts the letter keys at a fixed table position 10, which
            // matches these ten keys; adding or removing one here makes the two rows overlap or
            // leave a table entry out.
            this.alphaNumKeys.Add(this.button1);
            this.alphaNumKeys.Add(this.button2);
            this.alphaNumKeys.Add(this.button3);
            this.alphaNumKeys.Add(this.button4);
            this.alphaNumKeys.Add(this.button5);
            this.alphaNumKeys.Add(this.button6);
            this.alphaNumKeys.Add(this.button7);
            this.alphaNumKeys.Add(this.button8);
            this.alphaNumKeys.Add(this.button9);
            this.alphaNumKeys.Add(this.button0);
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // components owns the ImageLists created with it.
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }

            // The base call disposes the form and its child controls, which covers every button,
            // panel and display created in InitializeComponent.
            base.Dispose(disposing);
        }

        /// <summary>
        /// Tab pages are added in the order numeric, combo, alpha, integer, decimal, which fixes
        /// the SelectedIndex values 0 to 4 used by the Show methods. The tab control sits at y =
        /// -32, which pushes its header strip above the form's client area, so pages are switched
        /// only from code. The three ImageLists are created with components, so Dispose frees them.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(TouchControls));
            this.cancelButton = new System.Windows.Forms.Button();
            this.doneButton = new System.Windows.Forms.Button();
            this.tabControl1 = new System.Windows.Forms.TabControl();
            this.numericTab = new System.Windows.Forms.TabPage();
            this.panel1 = new System.Windows.Forms.Panel();
            this.numberLabel = new LabelDesigner.UI.LabelControl();
            this.button40 = new System.Windows.Forms.Button();
            this.imageList1 = new System.Windows.Forms.ImageList(this.components);
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.pointNumButton = new System.Windows.Forms.Button();
            this.commaNumButton = new System.Windows.Forms.Button();
            this.zeroNumButton = new System.Windows.Forms.Button();
            this.nineNumButton = new System.Windows.Forms.Button();
            this.eightNumButton = new System.Windows.Forms.Button();
            this.sevenNumButton = new System.Windows.Forms.Button();
            this.sixNumButton = new System.Windows.Forms.Button();
            this.fiveNumButton = new System.Windows.Forms.Button();
            this.fourNumButton = new System.Windows.Forms.Button();
            this.threeNumButton = new System.Windows.Forms.Button();
            this.twoNumButton = new System.Windows.Forms.Button();
            this.oneNumButton = new System.Windows.Forms.Button();
            this.comboTab = new System.Windows.Forms.TabPage();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            this.alphaTab = new System.Windows.Forms.TabPage();
            this.LeftPanel = new System.Windows.Forms.Panel();
            this.textBox1 = new LabelDesigner.UI.LabelControl();
            this.symbol5Button = new System.Windows.Forms.Button();
            this.symbol4Button = new System.Windows.Forms.Button();
            this.symbol3Button = new System.Windows.Forms.Button();
            this.symbol1Button = new System.Windows.Forms.Button();
            this.symbol2Button = new System.Windows.Forms.Button();
            this.dotbutton = new System.Windows.Forms.Button();
            this.capsbutton = new System.Windows.Forms.Button();
            this.numbersToggle = new System.Windows.Forms.Button();
            this.foreignToggle = new System.Windows.Forms.Button();
            this.comabutton = new System.Windows.Forms.Button();
            this.shiftButton = new System.Windows.Forms.Button();
            this.button0 = new System.Windows.Forms.Button();
            this.button9 = new System.Windows.Forms.Button();
            this.button8 = new System.Windows.Forms.Button();
            this.button7 = new System.Windows.Forms.Button();
            this.button6 = new System.Windows.Forms.Button();
            this.button5 = new System.Windows.Forms.Button();
            this.button4 = new System.Windows.Forms.Button();
            this.button3 = new System.Windows.Forms.Button();
            this.button2 = new System.Windows.Forms.Button();
            this.button1 = new System.Windows.Forms.Button();
            this.button27 = new System.Windows.Forms.Button();
            this.pbutton = new System.Windows.Forms.Button();
            this.mbutton = new System.Windows.Forms.Button();
            this.nbutton = new System.Windows.Forms.Button();
            this.bbutton = new System.Windows.Forms.Button();
            this.vbutton = new System.Windows.Forms.Button();
            this.cbutton = new System.Windows.Forms.Button();
            this.xbutton = new System.Windows.Forms.Button();
            this.zbutton = new System.Windows.Forms.Button();
            this.lbutton = new System.Windows.Forms.Button();
            this.kbutton = new System.Windows.Forms.Button();
            this.jbutton = new System.Windows.Forms.Button();
            this.hbutton = new System.Windows.Forms.Button();
            this.gbutton = new System.Windows.Forms.Button();
            this.fbutton = new System.Windows.Forms.Button();
            this.dbutton = new System.Windows.Forms.Button();
            this.sbutton = new System.Windows.Forms.Button();
            this.abutton = new System.Windows.Forms.Button();
            this.obutton = new System.Windows.Forms.Button();
            this.ibutton = new System.Windows.Forms.Button();
            this.ubutton = new System.Windows.Forms.Button();
            this.ybutton = new System.Windows.Forms.Button();
            this.tbutton = new System.Windows.Forms.Button();
            this.rbutton = new System.Windows.Forms.Button();
            this.ebutton = new System.Windows.Forms.Button();
            this.buttonw = new System.Windows.Forms.Button();
            this.buttonq = new System.Windows.Forms.Button();
            this.lettersToggle = new System.Windows.Forms.Button();
            this.backSpacebutton = new System.Windows.Forms.Button();
            this.mpIntegerTab = new System.Windows.Forms.TabPage();
            this.mpIntegerLabel = new LabelDesigner.UI.LabelControl();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.mpEnterIntButton = new System.Windows.Forms.Button();
            this.mpBackspaceIntButton = new System.Windows.Forms.Button();
            this.imageList2 = new System.Windows.Forms.ImageList(this.components);
            this.mpZeroIntButton = new System.Windows.Forms.Button();
            this.mpNineIntButton = new System.Windows.Forms.Button();
            this.mpEightIntButton = new System.Windows.Forms.Button();
            this.mpSevenIntButton = new System.Windows.Forms.Button();
            this.mpSixIntButton = new System.Windows.Forms.Button();
            this.mpFiveIntButton = new System.Windows.Forms.Button();
            this.mpFourIntButton = new System.Windows.Forms.Button();
            this.mpThreeIntButton = new System.Windows.Forms.Button();
            this.mpTwoIntButton = new System.Windows.Forms.Button();
            this.mpOneIntButton = new System.Windows.Forms.Button();
            this.mpDecimalTab = new System.Windows.Forms.TabPage();
            this.panel2 = new System.Windows.Forms.Panel();
            this.mpDecimalLabel = new LabelDesigner.UI.LabelControl();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.mpEnterDecButton = new System.Windows.Forms.Button();
            this.imageList3 = new System.Windows.Forms.ImageList(this.components);
            this.mpBackspaceDecButton = new System.Windows.Forms.Button();
            this.mpPointDecButton = new System.Windows.Forms.Button();
            this.mpDoubleZeroDecButton = new System.Windows.Forms.Button();
            this.mpZeroDecButton = new System.Windows.Forms.Button();
            this.mpNineDecButton = new System.Windows.Forms.Button();
            this.mpEightDecButton = new System.Windows.Forms.Button();
            this.mpSevenDecButton = new System.Windows.Forms.Button();
            this.mpSixDecButton = new System.Windows.Forms.Button();
            this.mpFiveDecButton = new System.Windows.Forms.Button();
            this.mpFourDecButton = new System.Windows.Forms.Button();
            this.mpThreeDecButton = new System.Windows.Forms.Button();
            this.mpTwoDecButton = new System.Windows.Forms.Button();
            this.mpOneDecButton = new System.Windows.Forms.Button();
            this.tabControl1.SuspendLayout();
            this.numericTab.SuspendLayout();
            this.panel1.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.comboTab.SuspendLayout();
            this.alphaTab.SuspendLayout();
            this.LeftPanel.SuspendLayout();
            this.mpIntegerTab.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.mpDecimalTab.SuspendLayout();
            this.panel2.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.SuspendLayout();
            // 
            // cancelButton
            // 
            this.cancelButton.AutoEllipsis = true;
            this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelButton.Location = new System.Drawing.Point(384, 304);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(80, 23);
            this.cancelButton.TabIndex = 28;
            this.cancelButton.Text = "Cancel";
            // 
            // doneButton
            // 
            this.doneButton.AutoEllipsis = true;
            this.doneButton.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.doneButton.Location = new System.Drawing.Point(264, 304);
            this.doneButton.Name = "doneButton";
            this.doneButton.Size = new System.Drawing.Size(80, 23);
            this.doneButton.TabIndex = 27;
            this.doneButton.Text = "Done";
            // 
            // tabControl1
            // 
            this.tabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons;
            this.tabControl1.Controls.Add(this.numericTab);
            this.tabControl1.Controls.Add(this.comboTab);
            this.tabControl1.Controls.Add(this.alphaTab);
            this.tabControl1.Controls.Add(this.mpIntegerTab);
            this.tabControl1.Controls.Add(this.mpDecimalTab);
            this.tabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed;
            this.tabControl1.Location = new System.Drawing.Point(0, -32);
            this.tabControl1.Multiline = true;
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(472, 336);
            this.tabControl1.TabIndex = 8;
            this.tabControl1.TabStop = false;
            this.tabControl1.SelectedIndexChanged += new System.EventHandler(this.tabControl1_SelectedIndexChanged);
            // 
            // numericTab
            // 
            this.numericTab.Controls.Add(this.panel1);
            this.numericTab.Location = new System.Drawing.Point(4, 25);
            this.numericTab.Name = "numericTab";
            this.numericTab.Size = new System.Drawing.Size(464, 307);
            this.numericTab.TabIndex = 0;
            // 
            // panel1
            // 
            this.panel1.AutoScrollMargin = new System.Drawing.Size(10, 10);
            this.panel1.BackColor = System.Drawing.SystemColors.Control;
            this.panel1.Controls.Add(this.numberLabel);
            this.panel1.Controls.Add(this.button40);
            this.panel1.Controls.Add(this.groupBox1);
            this.panel1.Location = new System.Drawing.Point(0, -1);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(496, 313);
            this.panel1.TabIndex = 49;
            this.panel1.Paint += new System.Windows.Forms.PaintEventHandler(this.panel1_Paint);
            // 
            // numberLabel
            // 
            this.numberLabel.BackColor = System.Drawing.SystemColors.Window;
            this.numberLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.numberLabel.Location = new System.Drawing.Point(128, 16);
            this.numberLabel.Name = "numberLabel";
            this.numberLabel.Selected = true;
            this.numberLabel.Size = new System.Drawing.Size(200, 32);
            this.numberLabel.TabIndex = 48;
            this.numberLabel.Text = "0.";
            this.numberLabel.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // button40
            // 
            this.button40.AutoEllipsis = true;
            this.button40.ImageIndex = 0;
            this.button40.ImageList = this.imageList1;
            this.button40.Location = new System.Drawing.Point(336, 16);
            this.button40.Name = "button40";
            this.button40.Size = new System.Drawing.Size(32, 32);
            this.button40.TabIndex = 47;
            this.button40.Click += new System.EventHandler(this.numberBackSpace_Click);
            // 
            // imageList1
            // 
            this.imageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList1.ImageStream")));
            this.imageList1.TransparentColor = System.Drawing.Color.Transparent;
            this.imageList1.Images.SetKeyName(0, "");
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.pointNumButton);
            this.groupBox1.Controls.Add(this.commaNumButton);
            this.groupBox1.Controls.Add(this.zeroNumButton);
            this.groupBox1.Controls.Add(this.nineNumButton);
            this.groupBox1.Controls.Add(this.eightNumButton);
            this.groupBox1.Controls.Add(this.sevenNumButton);
            this.groupBox1.Controls.Add(this.sixNumButton);
            this.groupBox1.Controls.Add(this.fiveNumButton);
            this.groupBox1.Controls.Add(this.fourNumButton);
            this.groupBox1.Controls.Add(this.threeNumButton);
            this.groupBox1.Controls.Add(this.twoNumButton);
            this.groupBox1.Controls.Add(this.oneNumButton);
            this.groupBox1.Location = new System.Drawing.Point(128, 56);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(200, 248);
            this.groupBox1.TabIndex = 45;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Keypad";
            // 
            // pointNumButton
            // 
            this.pointNumButton.AutoEllipsis = true;
            this.pointNumButton.Location = new System.Drawing.Point(136, 200);
            this.pointNumButton.Name = "pointNumButton";
            this.pointNumButton.Size = new System.Drawing.Size(32, 32);
            this.pointNumButton.TabIndex = 47;
            this.pointNumButton.Text = ".";
            this.pointNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // commaNumButton
            // 
            this.commaNumButton.AutoEllipsis = true;
            this.commaNumButton.Location = new System.Drawing.Point(24, 200);
            this.commaNumButton.Name = "commaNumButton";
            this.commaNumButton.Size = new System.Drawing.Size(32, 32);
            this.commaNumButton.TabIndex = 46;
            this.commaNumButton.Text = ",";
            this.commaNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // zeroNumButton
            // 
            this.zeroNumButton.AutoEllipsis = true;
            this.zeroNumButton.Location = new System.Drawing.Point(80, 200);
            this.zeroNumButton.Name = "zeroNumButton";
            this.zeroNumButton.Size = new System.Drawing.Size(32, 32);
            this.zeroNumButton.TabIndex = 39;
            this.zeroNumButton.Text = "0";
            this.zeroNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // nineNumButton
            // 
            this.nineNumButton.AutoEllipsis = true;
            this.nineNumButton.Location = new System.Drawing.Point(136, 32);
            this.nineNumButton.Name = "nineNumButton";
            this.nineNumButton.Size = new System.Drawing.Size(32, 32);
            this.nineNumButton.TabIndex = 38;
            this.nineNumButton.Text = "9";
            this.nineNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // eightNumButton
            // 
            this.eightNumButton.AutoEllipsis = true;
            this.eightNumButton.Location = new System.Drawing.Point(80, 32);
            this.eightNumButton.Name = "eightNumButton";
            this.eightNumButton.Size = new System.Drawing.Size(32, 32);
            this.eightNumButton.TabIndex = 37;
            this.eightNumButton.Text = "8";
            this.eightNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // sevenNumButton
            // 
            this.sevenNumButton.AutoEllipsis = true;
            this.sevenNumButton.Location = new System.Drawing.Point(24, 32);
            this.sevenNumButton.Name = "sevenNumButton";
            this.sevenNumButton.Size = new System.Drawing.Size(32, 32);
            this.sevenNumButton.TabIndex = 36;
            this.sevenNumButton.Text = "7";
            this.sevenNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // sixNumButton
            // 
            this.sixNumButton.AutoEllipsis = true;
            this.sixNumButton.Location = new System.Drawing.Point(136, 88);
            this.sixNumButton.Name = "sixNumButton";
            this.sixNumButton.Size = new System.Drawing.Size(32, 32);
            this.sixNumButton.TabIndex = 35;
            this.sixNumButton.Text = "6";
            this.sixNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // fiveNumButton
            // 
            this.fiveNumButton.AutoEllipsis = true;
            this.fiveNumButton.Location = new System.Drawing.Point(80, 88);
            this.fiveNumButton.Name = "fiveNumButton";
            this.fiveNumButton.Size = new System.Drawing.Size(32, 32);
            this.fiveNumButton.TabIndex = 34;
            this.fiveNumButton.Text = "5";
            this.fiveNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // fourNumButton
            // 
            this.fourNumButton.AutoEllipsis = true;
            this.fourNumButton.Location = new System.Drawing.Point(24, 88);
            this.fourNumButton.Name = "fourNumButton";
            this.fourNumButton.Size = new System.Drawing.Size(32, 32);
            this.fourNumButton.TabIndex = 33;
            this.fourNumButton.Text = "4";
            this.fourNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // threeNumButton
            // 
            this.threeNumButton.AutoEllipsis = true;
            this.threeNumButton.Location = new System.Drawing.Point(136, 144);
            this.threeNumButton.Name = "threeNumButton";
            this.threeNumButton.Size = new System.Drawing.Size(32, 32);
            this.threeNumButton.TabIndex = 32;
            this.threeNumButton.Text = "3";
            this.threeNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // twoNumButton
            // 
            this.twoNumButton.AutoEllipsis = true;
            this.twoNumButton.Location = new System.Drawing.Point(80, 144);
            this.twoNumButton.Name = "twoNumButton";
            this.twoNumButton.Size = new System.Drawing.Size(32, 32);
            this.twoNumButton.TabIndex = 31;
            this.twoNumButton.Text = "2";
            this.twoNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // oneNumButton
            // 
            this.oneNumButton.AutoEllipsis = true;
            this.oneNumButton.Location = new System.Drawing.Point(24, 144);
            this.oneNumButton.Name = "oneNumButton";
            this.oneNumButton.Size = new System.Drawing.Size(32, 32);
            this.oneNumButton.TabIndex = 30;
            this.oneNumButton.Text = "1";
            this.oneNumButton.Click += new System.EventHandler(this.numberKey_Click);
            // 
            // comboTab
            // 
            this.comboTab.Controls.Add(this.comboBox1);
            this.comboTab.Location = new System.Drawing.Point(4, 25);
            this.comboTab.Name = "comboTab";
            this.comboTab.Size = new System.Drawing.Size(464, 307);
            this.comboTab.TabIndex = 1;
            // 
            // comboBox1
            // 
            this.comboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple;
            this.comboBox1.Font = new System.Drawing.Font("Tahoma", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.comboBox1.Location = new System.Drawing.Point(80, 8);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(280, 296);
            this.comboBox1.TabIndex = 47;
            // 
            // alphaTab
            // 
            this.alphaTab.Controls.Add(this.LeftPanel);
            this.alphaTab.Location = new System.Drawing.Point(4, 25);
            this.alphaTab.Name = "alphaTab";
            this.alphaTab.Size = new System.Drawing.Size(464, 307);
            this.alphaTab.TabIndex = 2;
            // 
            // LeftPanel
            // 
            this.LeftPanel.AutoScrollMargin = new System.Drawing.Size(10, 10);
            this.LeftPanel.BackColor = System.Drawing.SystemColors.Control;
            this.LeftPanel.Controls.Add(this.textBox1);
            this.LeftPanel.Controls.Add(this.symbol5Button);
            this.LeftPanel.Controls.Add(this.symbol4Button);
            this.LeftPanel.Controls.Add(this.symbol3Button);
            this.LeftPanel.Controls.Add(this.symbol1Button);
            this.LeftPanel.Controls.Add(this.symbol2Button);
            this.LeftPanel.Controls.Add(this.dotbutton);
            this.LeftPanel.Controls.Add(this.capsbutton);
            this.LeftPanel.Controls.Add(this.numbersToggle);
            this.LeftPanel.Controls.Add(this.foreignToggle);
            this.LeftPanel.Controls.Add(this.comabutton);
            this.LeftPanel.Controls.Add(this.shiftButton);
            this.LeftPanel.Controls.Add(this.button0);
            this.LeftPanel.Controls.Add(this.button9);
            this.LeftPanel.Controls.Add(this.button8);
            this.LeftPanel.Controls.Add(this.button7);
            this.LeftPanel.Controls.Add(this.button6);
            this.LeftPanel.Controls.Add(this.button5);
            this.LeftPanel.Controls.Add(this.button4);
            this.LeftPanel.Controls.Add(this.button3);
            this.LeftPanel.Controls.Add(this.button2);
            this.LeftPanel.Controls.Add(this.button1);
            this.LeftPanel.Controls.Add(this.button27);
            this.LeftPanel.Controls.Add(this.pbutton);
            this.LeftPanel.Controls.Add(this.mbutton);
            this.LeftPanel.Controls.Add(this.nbutton);
            this.LeftPanel.Controls.Add(this.bbutton);
            this.LeftPanel.Controls.Add(this.vbutton);
            this.LeftPanel.Controls.Add(this.cbutton);
            this.LeftPanel.Controls.Add(this.xbutton);
            this.LeftPanel.Controls.Add(this.zbutton);
            this.LeftPanel.Controls.Add(this.lbutton);
            this.LeftPanel.Controls.Add(this.kbutton);
            this.LeftPanel.Controls.Add(this.jbutton);
            this.LeftPanel.Controls.Add(this.hbutton);
            this.LeftPanel.Controls.Add(this.gbutton);
            this.LeftPanel.Controls.Add(this.fbutton);
            this.LeftPanel.Controls.Add(this.dbutton);
            this.LeftPanel.Controls.Add(this.sbutton);
            this.LeftPanel.Controls.Add(this.abutton);
            this.LeftPanel.Controls.Add(this.obutton);
            this.LeftPanel.Controls.Add(this.ibutton);
            this.LeftPanel.Controls.Add(this.ubutton);
            this.LeftPanel.Controls.Add(this.ybutton);
            this.LeftPanel.Controls.Add(this.tbutton);
            this.LeftPanel.Controls.Add(this.rbutton);
            this.LeftPanel.Controls.Add(this.ebutton);
            this.LeftPanel.Controls.Add(this.buttonw);
            this.LeftPanel.Controls.Add(this.buttonq);
            this.LeftPanel.Controls.Add(this.lettersToggle);
            this.LeftPanel.Controls.Add(this.backSpacebutton);
            this.LeftPanel.Location = new System.Drawing.Point(8, 8);
            this.LeftPanel.Name = "LeftPanel";
            this.LeftPanel.Size = new System.Drawing.Size(456, 304);
            this.LeftPanel.TabIndex = 48;
            // 
            // textBox1
            // 
            this.textBox1.BackColor = System.Drawing.SystemColors.Window;
            this.textBox1.Font = new System.Drawing.Font("Tahoma", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textBox1.Location = new System.Drawing.Point(8, 16);
            this.textBox1.Name = "textBox1";
            this.textBox1.Selected = true;
            this.textBox1.Size = new System.Drawing.Size(416, 36);
            this.textBox1.TabIndex = 59;
            this.textBox1.Text = "abcdefghijklmnopqrstuvwxyz";
            // 
            // symbol5Button
            // 
            this.symbol5Button.AutoEllipsis = true;
            this.symbol5Button.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.symbol5Button.Location = new System.Drawing.Point(424, 240);
            this.symbol5Button.Name = "symbol5Button";
            this.symbol5Button.Size = new System.Drawing.Size(32, 32);
            this.symbol5Button.TabIndex = 58;
            this.symbol5Button.Text = ",";
            this.symbol5Button.Visible = false;
            this.symbol5Button.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // symbol4Button
            // 
            this.symbol4Button.AutoEllipsis = true;
            this.symbol4Button.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.symbol4Button.Location = new System.Drawing.Point(384, 240);
            this.symbol4Button.Name = "symbol4Button";
            this.symbol4Button.Size = new System.Drawing.Size(32, 32);
            this.symbol4Button.TabIndex = 57;
            this.symbol4Button.Text = ",";
            this.symbol4Button.Visible = false;
            this.symbol4Button.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // symbol3Button
            // 
            this.symbol3Button.AutoEllipsis = true;
            this.symbol3Button.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.symbol3Button.Location = new System.Drawing.Point(344, 240);
            this.symbol3Button.Name = "symbol3Button";
            this.symbol3Button.Size = new System.Drawing.Size(32, 32);
            this.symbol3Button.TabIndex = 56;
            this.symbol3Button.Text = ",";
            this.symbol3Button.Visible = false;
            this.symbol3Button.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // symbol1Button
            // 
            this.symbol1Button.AutoEllipsis = true;
            this.symbol1Button.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.symbol1Button.Location = new System.Drawing.Point(408, 160);
            this.symbol1Button.Name = "symbol1Button";
            this.symbol1Button.Size = new System.Drawing.Size(32, 32);
            this.symbol1Button.TabIndex = 55;
            this.symbol1Button.Text = ",";
            this.symbol1Button.Visible = false;
            this.symbol1Button.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // symbol2Button
            // 
            this.symbol2Button.AutoEllipsis = true;
            this.symbol2Button.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.symbol2Button.Location = new System.Drawing.Point(424, 200);
            this.symbol2Button.Name = "symbol2Button";
            this.symbol2Button.Size = new System.Drawing.Size(32, 32);
            this.symbol2Button.TabIndex = 54;
            this.symbol2Button.Text = ",";
            this.symbol2Button.Visible = false;
            this.symbol2Button.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // dotbutton
            // 
            this.dotbutton.AutoEllipsis = true;
            this.dotbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dotbutton.Location = new System.Drawing.Point(384, 200);
            this.dotbutton.Name = "dotbutton";
            this.dotbutton.Size = new System.Drawing.Size(32, 32);
            this.dotbutton.TabIndex = 53;
            this.dotbutton.Text = ".";
            this.dotbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // capsbutton
            // 
            this.capsbutton.AutoEllipsis = true;
            this.capsbutton.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.capsbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.capsbutton.Location = new System.Drawing.Point(0, 160);
            this.capsbutton.Name = "capsbutton";
            this.capsbutton.Size = new System.Drawing.Size(40, 32);
            this.capsbutton.TabIndex = 52;
            this.capsbutton.Text = "Caps";
            this.capsbutton.Click += new System.EventHandler(this.capsbutton_Click);
            // 
            // numbersToggle
            // 
            this.numbersToggle.AutoEllipsis = true;
            this.numbersToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.numbersToggle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.numbersToggle.Location = new System.Drawing.Point(64, 240);
            this.numbersToggle.Name = "numbersToggle";
            this.numbersToggle.Size = new System.Drawing.Size(32, 32);
            this.numbersToggle.TabIndex = 51;
            this.numbersToggle.TabStop = false;
            this.numbersToggle.Text = "123";
            this.numbersToggle.Click += new System.EventHandler(this.numbersToggle_Click);
            // 
            // foreignToggle
            // 
            this.foreignToggle.AutoEllipsis = true;
            this.foreignToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.foreignToggle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.foreignToggle.Location = new System.Drawing.Point(32, 240);
            this.foreignToggle.Name = "foreignToggle";
            this.foreignToggle.Size = new System.Drawing.Size(32, 32);
            this.foreignToggle.TabIndex = 50;
            this.foreignToggle.TabStop = false;
            this.foreignToggle.Text = "aèó";
            this.foreignToggle.Click += new System.EventHandler(this.foreignToggle_Click);
            // 
            // comabutton
            // 
            this.comabutton.AutoEllipsis = true;
            this.comabutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.comabutton.Location = new System.Drawing.Point(344, 200);
            this.comabutton.Name = "comabutton";
            this.comabutton.Size = new System.Drawing.Size(32, 32);
            this.comabutton.TabIndex = 45;
            this.comabutton.Text = ",";
            this.comabutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // shiftButton
            // 
            this.shiftButton.AutoEllipsis = true;
            this.shiftButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.shiftButton.Location = new System.Drawing.Point(0, 200);
            this.shiftButton.Name = "shiftButton";
            this.shiftButton.Size = new System.Drawing.Size(56, 32);
            this.shiftButton.TabIndex = 40;
            this.shiftButton.Text = "Shift";
            this.shiftButton.Click += new System.EventHandler(this.shift_Click);
            // 
            // button0
            // 
            this.button0.AutoEllipsis = true;
            this.button0.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button0.Location = new System.Drawing.Point(360, 80);
            this.button0.Name = "button0";
            this.button0.Size = new System.Drawing.Size(32, 32);
            this.button0.TabIndex = 39;
            this.button0.Text = "0";
            this.button0.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button9
            // 
            this.button9.AutoEllipsis = true;
            this.button9.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button9.Location = new System.Drawing.Point(320, 80);
            this.button9.Name = "button9";
            this.button9.Size = new System.Drawing.Size(32, 32);
            this.button9.TabIndex = 38;
            this.button9.Text = "9";
            this.button9.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button8
            // 
            this.button8.AutoEllipsis = true;
            this.button8.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button8.Location = new System.Drawing.Point(280, 80);
            this.button8.Name = "button8";
            this.button8.Size = new System.Drawing.Size(32, 32);
            this.button8.TabIndex = 37;
            this.button8.Text = "8";
            this.button8.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button7
            // 
            this.button7.AutoEllipsis = true;
            this.button7.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button7.Location = new System.Drawing.Point(240, 80);
            this.button7.Name = "button7";
            this.button7.Size = new System.Drawing.Size(32, 32);
            this.button7.TabIndex = 36;
            this.button7.Text = "7";
            this.button7.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button6
            // 
            this.button6.AutoEllipsis = true;
            this.button6.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button6.Location = new System.Drawing.Point(200, 80);
            this.button6.Name = "button6";
            this.button6.Size = new System.Drawing.Size(32, 32);
            this.button6.TabIndex = 35;
            this.button6.Text = "6";
            this.button6.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button5
            // 
            this.button5.AutoEllipsis = true;
            this.button5.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button5.Location = new System.Drawing.Point(160, 80);
            this.button5.Name = "button5";
            this.button5.Size = new System.Drawing.Size(32, 32);
            this.button5.TabIndex = 34;
            this.button5.Text = "5";
            this.button5.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button4
            // 
            this.button4.AutoEllipsis = true;
            this.button4.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button4.Location = new System.Drawing.Point(120, 80);
            this.button4.Name = "button4";
            this.button4.Size = new System.Drawing.Size(32, 32);
            this.button4.TabIndex = 33;
            this.button4.Text = "4";
            this.button4.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button3
            // 
            this.button3.AutoEllipsis = true;
            this.button3.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button3.Location = new System.Drawing.Point(80, 80);
            this.button3.Name = "button3";
            this.button3.Size = new System.Drawing.Size(32, 32);
            this.button3.TabIndex = 32;
            this.button3.Text = "3";
            this.button3.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button2
            // 
            this.button2.AutoEllipsis = true;
            this.button2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button2.Location = new System.Drawing.Point(40, 80);
            this.button2.Name = "button2";
            this.button2.Size = new System.Drawing.Size(32, 32);
            this.button2.TabIndex = 31;
            this.button2.Text = "2";
            this.button2.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button1
            // 
            this.button1.AutoEllipsis = true;
            this.button1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button1.Location = new System.Drawing.Point(0, 80);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(32, 32);
            this.button1.TabIndex = 30;
            this.button1.Text = "1";
            this.button1.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // button27
            // 
            this.button27.AutoEllipsis = true;
            this.button27.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.button27.Location = new System.Drawing.Point(104, 240);
            this.button27.Name = "button27";
            this.button27.Size = new System.Drawing.Size(232, 32);
            this.button27.TabIndex = 26;
            this.button27.Click += new System.EventHandler(this.space_Click);
            // 
            // pbutton
            // 
            this.pbutton.AutoEllipsis = true;
            this.pbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.pbutton.Location = new System.Drawing.Point(384, 120);
            this.pbutton.Name = "pbutton";
            this.pbutton.Size = new System.Drawing.Size(32, 32);
            this.pbutton.TabIndex = 9;
            this.pbutton.Text = "P";
            this.pbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // mbutton
            // 
            this.mbutton.AutoEllipsis = true;
            this.mbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.mbutton.Location = new System.Drawing.Point(304, 200);
            this.mbutton.Name = "mbutton";
            this.mbutton.Size = new System.Drawing.Size(32, 32);
            this.mbutton.TabIndex = 25;
            this.mbutton.Text = "M";
            this.mbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // nbutton
            // 
            this.nbutton.AutoEllipsis = true;
            this.nbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.nbutton.Location = new System.Drawing.Point(264, 200);
            this.nbutton.Name = "nbutton";
            this.nbutton.Size = new System.Drawing.Size(32, 32);
            this.nbutton.TabIndex = 24;
            this.nbutton.Text = "N";
            this.nbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // bbutton
            // 
            this.bbutton.AutoEllipsis = true;
            this.bbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.bbutton.Location = new System.Drawing.Point(224, 200);
            this.bbutton.Name = "bbutton";
            this.bbutton.Size = new System.Drawing.Size(32, 32);
            this.bbutton.TabIndex = 23;
            this.bbutton.Text = "B";
            this.bbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // vbutton
            // 
            this.vbutton.AutoEllipsis = true;
            this.vbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.vbutton.Location = new System.Drawing.Point(184, 200);
            this.vbutton.Name = "vbutton";
            this.vbutton.Size = new System.Drawing.Size(32, 32);
            this.vbutton.TabIndex = 22;
            this.vbutton.Text = "V";
            this.vbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // cbutton
            // 
            this.cbutton.AutoEllipsis = true;
            this.cbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cbutton.Location = new System.Drawing.Point(144, 200);
            this.cbutton.Name = "cbutton";
            this.cbutton.Size = new System.Drawing.Size(32, 32);
            this.cbutton.TabIndex = 21;
            this.cbutton.Text = "C";
            this.cbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // xbutton
            // 
            this.xbutton.AutoEllipsis = true;
            this.xbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xbutton.Location = new System.Drawing.Point(104, 200);
            this.xbutton.Name = "xbutton";
            this.xbutton.Size = new System.Drawing.Size(32, 32);
            this.xbutton.TabIndex = 20;
            this.xbutton.Text = "X";
            this.xbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // zbutton
            // 
            this.zbutton.AutoEllipsis = true;
            this.zbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.zbutton.Location = new System.Drawing.Point(64, 200);
            this.zbutton.Name = "zbutton";
            this.zbutton.Size = new System.Drawing.Size(32, 32);
            this.zbutton.TabIndex = 19;
            this.zbutton.Text = "Z";
            this.zbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // lbutton
            // 
            this.lbutton.AutoEllipsis = true;
            this.lbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lbutton.Location = new System.Drawing.Point(368, 160);
            this.lbutton.Name = "lbutton";
            this.lbutton.Size = new System.Drawing.Size(32, 32);
            this.lbutton.TabIndex = 18;
            this.lbutton.Text = "L";
            this.lbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // kbutton
            // 
            this.kbutton.AutoEllipsis = true;
            this.kbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.kbutton.Location = new System.Drawing.Point(328, 160);
            this.kbutton.Name = "kbutton";
            this.kbutton.Size = new System.Drawing.Size(32, 32);
            this.kbutton.TabIndex = 17;
            this.kbutton.Text = "K";
            this.kbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // jbutton
            // 
            this.jbutton.AutoEllipsis = true;
            this.jbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.jbutton.Location = new System.Drawing.Point(288, 160);
            this.jbutton.Name = "jbutton";
            this.jbutton.Size = new System.Drawing.Size(32, 32);
            this.jbutton.TabIndex = 16;
            this.jbutton.Text = "J";
            this.jbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // hbutton
            // 
            this.hbutton.AutoEllipsis = true;
            this.hbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.hbutton.Location = new System.Drawing.Point(248, 160);
            this.hbutton.Name = "hbutton";
            this.hbutton.Size = new System.Drawing.Size(32, 32);
            this.hbutton.TabIndex = 15;
            this.hbutton.Text = "H";
            this.hbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // gbutton
            // 
            this.gbutton.AutoEllipsis = true;
            this.gbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.gbutton.Location = new System.Drawing.Point(208, 160);
            this.gbutton.Name = "gbutton";
            this.gbutton.Size = new System.Drawing.Size(32, 32);
            this.gbutton.TabIndex = 14;
            this.gbutton.Text = "G";
            this.gbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // fbutton
            // 
            this.fbutton.AutoEllipsis = true;
            this.fbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.fbutton.Location = new System.Drawing.Point(168, 160);
            this.fbutton.Name = "fbutton";
            this.fbutton.Size = new System.Drawing.Size(32, 32);
            this.fbutton.TabIndex = 13;
            this.fbutton.Text = "F";
            this.fbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // dbutton
            // 
            this.dbutton.AutoEllipsis = true;
            this.dbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dbutton.Location = new System.Drawing.Point(128, 160);
            this.dbutton.Name = "dbutton";
            this.dbutton.Size = new System.Drawing.Size(32, 32);
            this.dbutton.TabIndex = 12;
            this.dbutton.Text = "D";
            this.dbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // sbutton
            // 
            this.sbutton.AutoEllipsis = true;
            this.sbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.sbutton.Location = new System.Drawing.Point(88, 160);
            this.sbutton.Name = "sbutton";
            this.sbutton.Size = new System.Drawing.Size(32, 32);
            this.sbutton.TabIndex = 11;
            this.sbutton.Text = "S";
            this.sbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // abutton
            // 
            this.abutton.AutoEllipsis = true;
            this.abutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.abutton.Location = new System.Drawing.Point(48, 160);
            this.abutton.Name = "abutton";
            this.abutton.Size = new System.Drawing.Size(32, 32);
            this.abutton.TabIndex = 10;
            this.abutton.Text = "A";
            this.abutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // obutton
            // 
            this.obutton.AutoEllipsis = true;
            this.obutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.obutton.Location = new System.Drawing.Point(344, 120);
            this.obutton.Name = "obutton";
            this.obutton.Size = new System.Drawing.Size(32, 32);
            this.obutton.TabIndex = 8;
            this.obutton.Text = "O";
            this.obutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // ibutton
            // 
            this.ibutton.AutoEllipsis = true;
            this.ibutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ibutton.Location = new System.Drawing.Point(304, 120);
            this.ibutton.Name = "ibutton";
            this.ibutton.Size = new System.Drawing.Size(32, 32);
            this.ibutton.TabIndex = 7;
            this.ibutton.Text = "I";
            this.ibutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // ubutton
            // 
            this.ubutton.AutoEllipsis = true;
            this.ubutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ubutton.Location = new System.Drawing.Point(264, 120);
            this.ubutton.Name = "ubutton";
            this.ubutton.Size = new System.Drawing.Size(32, 32);
            this.ubutton.TabIndex = 6;
            this.ubutton.Text = "U";
            this.ubutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // ybutton
            // 
            this.ybutton.AutoEllipsis = true;
            this.ybutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ybutton.Location = new System.Drawing.Point(224, 120);
            this.ybutton.Name = "ybutton";
            this.ybutton.Size = new System.Drawing.Size(32, 32);
            this.ybutton.TabIndex = 5;
            this.ybutton.Text = "Y";
            this.ybutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // tbutton
            // 
            this.tbutton.AutoEllipsis = true;
            this.tbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tbutton.Location = new System.Drawing.Point(184, 120);
            this.tbutton.Name = "tbutton";
            this.tbutton.Size = new System.Drawing.Size(32, 32);
            this.tbutton.TabIndex = 4;
            this.tbutton.Text = "T";
            this.tbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // rbutton
            // 
            this.rbutton.AutoEllipsis = true;
            this.rbutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.rbutton.Location = new System.Drawing.Point(144, 120);
            this.rbutton.Name = "rbutton";
            this.rbutton.Size = new System.Drawing.Size(32, 32);
            this.rbutton.TabIndex = 3;
            this.rbutton.Text = "R";
            this.rbutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // ebutton
            // 
            this.ebutton.AutoEllipsis = true;
            this.ebutton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.ebutton.Location = new System.Drawing.Point(104, 120);
            this.ebutton.Name = "ebutton";
            this.ebutton.Size = new System.Drawing.Size(32, 32);
            this.ebutton.TabIndex = 2;
            this.ebutton.Text = "E";
            this.ebutton.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // buttonw
            // 
            this.buttonw.AutoEllipsis = true;
            this.buttonw.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.buttonw.Location = new System.Drawing.Point(64, 120);
            this.buttonw.Name = "buttonw";
            this.buttonw.Size = new System.Drawing.Size(32, 32);
            this.buttonw.TabIndex = 1;
            this.buttonw.Text = "W";
            this.buttonw.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // buttonq
            // 
            this.buttonq.AutoEllipsis = true;
            this.buttonq.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.buttonq.Location = new System.Drawing.Point(24, 120);
            this.buttonq.Name = "buttonq";
            this.buttonq.Size = new System.Drawing.Size(32, 32);
            this.buttonq.TabIndex = 0;
            this.buttonq.Text = "Q";
            this.buttonq.Click += new System.EventHandler(this.alphaKey_Click);
            // 
            // lettersToggle
            // 
            this.lettersToggle.AutoEllipsis = true;
            this.lettersToggle.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.lettersToggle.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lettersToggle.Location = new System.Drawing.Point(0, 240);
            this.lettersToggle.Name = "lettersToggle";
            this.lettersToggle.Size = new System.Drawing.Size(32, 32);
            this.lettersToggle.TabIndex = 49;
            this.lettersToggle.TabStop = false;
            this.lettersToggle.Text = "abc";
            this.lettersToggle.Click += new System.EventHandler(this.lettersToggle_Click);
            // 
            // backSpacebutton
            // 
            this.backSpacebutton.AutoEllipsis = true;
            this.backSpacebutton.ImageIndex = 0;
            this.backSpacebutton.ImageList = this.imageList1;
            this.backSpacebutton.Location = new System.Drawing.Point(400, 80);
            this.backSpacebutton.Name = "backSpacebutton";
            this.backSpacebutton.Size = new System.Drawing.Size(32, 32);
            this.backSpacebutton.TabIndex = 41;
            this.backSpacebutton.Click += new System.EventHandler(this.backSpace_Click);
            // 
            // mpIntegerTab
            // 
            this.mpIntegerTab.Controls.Add(this.mpIntegerLabel);
            this.mpIntegerTab.Controls.Add(this.groupBox3);
            this.mpIntegerTab.Location = new System.Drawing.Point(4, 25);
            this.mpIntegerTab.Name = "mpIntegerTab";
            this.mpIntegerTab.Size = new System.Drawing.Size(464, 307);
            this.mpIntegerTab.TabIndex = 4;
            // 
            // mpIntegerLabel
            // 
            this.mpIntegerLabel.BackColor = System.Drawing.SystemColors.Window;
            this.mpIntegerLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.mpIntegerLabel.Location = new System.Drawing.Point(1, 8);
            this.mpIntegerLabel.Name = "mpIntegerLabel";
            this.mpIntegerLabel.Selected = true;
            this.mpIntegerLabel.Size = new System.Drawing.Size(160, 32);
            this.mpIntegerLabel.TabIndex = 51;
            this.mpIntegerLabel.Text = "0";
            this.mpIntegerLabel.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.mpEnterIntButton);
            this.groupBox3.Controls.Add(this.mpBackspaceIntButton);
            this.groupBox3.Controls.Add(this.mpZeroIntButton);
            this.groupBox3.Controls.Add(this.mpNineIntButton);
            this.groupBox3.Controls.Add(this.mpEightIntButton);
            this.groupBox3.Controls.Add(this.mpSevenIntButton);
            this.groupBox3.Controls.Add(this.mpSixIntButton);
            this.groupBox3.Controls.Add(this.mpFiveIntButton);
            this.groupBox3.Controls.Add(this.mpFourIntButton);
            this.groupBox3.Controls.Add(this.mpThreeIntButton);
            this.groupBox3.Controls.Add(this.mpTwoIntButton);
            this.groupBox3.Controls.Add(this.mpOneIntButton);
            this.groupBox3.Location = new System.Drawing.Point(-1, 38);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(162, 216);
            this.groupBox3.TabIndex = 49;
            this.groupBox3.TabStop = false;
            // 
            // mpEnterIntButton
            // 
            this.mpEnterIntButton.AutoEllipsis = true;
            this.mpEnterIntButton.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.mpEnterIntButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.mpEnterIntButton.ImageIndex = 0;
            this.mpEnterIntButton.Location = new System.Drawing.Point(106, 160);
            this.mpEnterIntButton.Name = "mpEnterIntButton";
            this.mpEnterIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpEnterIntButton.TabIndex = 50;
            this.mpEnterIntButton.Text = "OK";
            // 
            // mpBackspaceIntButton
            // 
            this.mpBackspaceIntButton.AutoEllipsis = true;
            this.mpBackspaceIntButton.ImageIndex = 0;
            this.mpBackspaceIntButton.ImageList = this.imageList2;
            this.mpBackspaceIntButton.Location = new System.Drawing.Point(56, 160);
            this.mpBackspaceIntButton.Name = "mpBackspaceIntButton";
            this.mpBackspaceIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpBackspaceIntButton.TabIndex = 48;
            this.mpBackspaceIntButton.Click += new System.EventHandler(this.mpBackspaceIntButton_Click);
            // 
            // imageList2
            // 
            this.imageList2.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList2.ImageStream")));
            this.imageList2.TransparentColor = System.Drawing.Color.Transparent;
            this.imageList2.Images.SetKeyName(0, "");
            // 
            // mpZeroIntButton
            // 
            this.mpZeroIntButton.AutoEllipsis = true;
            this.mpZeroIntButton.Location = new System.Drawing.Point(6, 160);
            this.mpZeroIntButton.Name = "mpZeroIntButton";
            this.mpZeroIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpZeroIntButton.TabIndex = 39;
            this.mpZeroIntButton.Text = "0";
            this.mpZeroIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpNineIntButton
            // 
            this.mpNineIntButton.AutoEllipsis = true;
            this.mpNineIntButton.Location = new System.Drawing.Point(106, 10);
            this.mpNineIntButton.Name = "mpNineIntButton";
            this.mpNineIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpNineIntButton.TabIndex = 38;
            this.mpNineIntButton.Text = "9";
            this.mpNineIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpEightIntButton
            // 
            this.mpEightIntButton.AutoEllipsis = true;
            this.mpEightIntButton.Location = new System.Drawing.Point(56, 10);
            this.mpEightIntButton.Name = "mpEightIntButton";
            this.mpEightIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpEightIntButton.TabIndex = 37;
            this.mpEightIntButton.Text = "8";
            this.mpEightIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpSevenIntButton
            // 
            this.mpSevenIntButton.AutoEllipsis = true;
            this.mpSevenIntButton.Location = new System.Drawing.Point(6, 10);
            this.mpSevenIntButton.Name = "mpSevenIntButton";
            this.mpSevenIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpSevenIntButton.TabIndex = 36;
            this.mpSevenIntButton.Text = "7";
            this.mpSevenIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpSixIntButton
            // 
            this.mpSixIntButton.AutoEllipsis = true;
            this.mpSixIntButton.Location = new System.Drawing.Point(106, 60);
            this.mpSixIntButton.Name = "mpSixIntButton";
            this.mpSixIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpSixIntButton.TabIndex = 35;
            this.mpSixIntButton.Text = "6";
            this.mpSixIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpFiveIntButton
            // 
            this.mpFiveIntButton.AutoEllipsis = true;
            this.mpFiveIntButton.Location = new System.Drawing.Point(56, 60);
            this.mpFiveIntButton.Name = "mpFiveIntButton";
            this.mpFiveIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpFiveIntButton.TabIndex = 34;
            this.mpFiveIntButton.Text = "5";
            this.mpFiveIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpFourIntButton
            // 
            this.mpFourIntButton.AutoEllipsis = true;
            this.mpFourIntButton.Location = new System.Drawing.Point(6, 60);
            this.mpFourIntButton.Name = "mpFourIntButton";
            this.mpFourIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpFourIntButton.TabIndex = 33;
            this.mpFourIntButton.Text = "4";
            this.mpFourIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpThreeIntButton
            // 
            this.mpThreeIntButton.AutoEllipsis = true;
            this.mpThreeIntButton.Location = new System.Drawing.Point(106, 110);
            this.mpThreeIntButton.Name = "mpThreeIntButton";
            this.mpThreeIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpThreeIntButton.TabIndex = 32;
            this.mpThreeIntButton.Text = "3";
            this.mpThreeIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpTwoIntButton
            // 
            this.mpTwoIntButton.AutoEllipsis = true;
            this.mpTwoIntButton.Location = new System.Drawing.Point(56, 110);
            this.mpTwoIntButton.Name = "mpTwoIntButton";
            this.mpTwoIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpTwoIntButton.TabIndex = 31;
            this.mpTwoIntButton.Text = "2";
            this.mpTwoIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpOneIntButton
            // 
            this.mpOneIntButton.AutoEllipsis = true;
            this.mpOneIntButton.Location = new System.Drawing.Point(6, 110);
            this.mpOneIntButton.Name = "mpOneIntButton";
            this.mpOneIntButton.Size = new System.Drawing.Size(50, 50);
            this.mpOneIntButton.TabIndex = 30;
            this.mpOneIntButton.Text = "1";
            this.mpOneIntButton.Click += new System.EventHandler(this.mpIntegerKey_Click);
            // 
            // mpDecimalTab
            // 
            this.mpDecimalTab.Controls.Add(this.panel2);
            this.mpDecimalTab.Location = new System.Drawing.Point(4, 25);
            this.mpDecimalTab.Name = "mpDecimalTab";
            this.mpDecimalTab.Size = new System.Drawing.Size(464, 307);
            this.mpDecimalTab.TabIndex = 3;
            // 
            // panel2
            // 
            this.panel2.AutoScrollMargin = new System.Drawing.Size(10, 10);
            this.panel2.BackColor = System.Drawing.SystemColors.Control;
            this.panel2.Controls.Add(this.mpDecimalLabel);
            this.panel2.Controls.Add(this.groupBox2);
            this.panel2.Location = new System.Drawing.Point(0, -1);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(496, 313);
            this.panel2.TabIndex = 50;
            this.panel2.Paint += new System.Windows.Forms.PaintEventHandler(this.panel2_Paint);
            // 
            // mpDecimalLabel
            // 
            this.mpDecimalLabel.BackColor = System.Drawing.SystemColors.Window;
            this.mpDecimalLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.mpDecimalLabel.Location = new System.Drawing.Point(3, 8);
            this.mpDecimalLabel.Name = "mpDecimalLabel";
            this.mpDecimalLabel.Selected = true;
            this.mpDecimalLabel.Size = new System.Drawing.Size(208, 32);
            this.mpDecimalLabel.TabIndex = 47;
            this.mpDecimalLabel.Text = "0.";
            this.mpDecimalLabel.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.mpEnterDecButton);
            this.groupBox2.Controls.Add(this.mpBackspaceDecButton);
            this.groupBox2.Controls.Add(this.mpPointDecButton);
            this.groupBox2.Controls.Add(this.mpDoubleZeroDecButton);
            this.groupBox2.Controls.Add(this.mpZeroDecButton);
            this.groupBox2.Controls.Add(this.mpNineDecButton);
            this.groupBox2.Controls.Add(this.mpEightDecButton);
            this.groupBox2.Controls.Add(this.mpSevenDecButton);
            this.groupBox2.Controls.Add(this.mpSixDecButton);
            this.groupBox2.Controls.Add(this.mpFiveDecButton);
            this.groupBox2.Controls.Add(this.mpFourDecButton);
            this.groupBox2.Controls.Add(this.mpThreeDecButton);
            this.groupBox2.Controls.Add(this.mpTwoDecButton);
            this.groupBox2.Controls.Add(this.mpOneDecButton);
            this.groupBox2.Location = new System.Drawing.Point(-1, 38);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(212, 216);
            this.groupBox2.TabIndex = 45;
            this.groupBox2.TabStop = false;
            // 
            // mpEnterDecButton
            // 
            this.mpEnterDecButton.AutoEllipsis = true;
            this.mpEnterDecButton.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.mpEnterDecButton.ImageIndex = 0;
            this.mpEnterDecButton.ImageList = this.imageList3;
            this.mpEnterDecButton.Location = new System.Drawing.Point(156, 60);
            this.mpEnterDecButton.Name = "mpEnterDecButton";
            this.mpEnterDecButton.Size = new System.Drawing.Size(50, 100);
            this.mpEnterDecButton.TabIndex = 49;
            // 
            // imageList3
            // 
            this.imageList3.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList3.ImageStream")));
            this.imageList3.TransparentColor = System.Drawing.Color.Transparent;
            this.imageList3.Images.SetKeyName(0, "");
            // 
            // mpBackspaceDecButton
            // 
            this.mpBackspaceDecButton.AutoEllipsis = true;
            this.mpBackspaceDecButton.ImageIndex = 0;
            this.mpBackspaceDecButton.ImageList = this.imageList2;
            this.mpBackspaceDecButton.Location = new System.Drawing.Point(156, 10);
            this.mpBackspaceDecButton.Name = "mpBackspaceDecButton";
            this.mpBackspaceDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpBackspaceDecButton.TabIndex = 48;
            this.mpBackspaceDecButton.Click += new System.EventHandler(this.mpBackspaceDecButton_Click);
            // 
            // mpPointDecButton
            // 
            this.mpPointDecButton.AutoEllipsis = true;
            this.mpPointDecButton.Location = new System.Drawing.Point(156, 160);
            this.mpPointDecButton.Name = "mpPointDecButton";
            this.mpPointDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpPointDecButton.TabIndex = 47;
            this.mpPointDecButton.Text = ".";
            this.mpPointDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpDoubleZeroDecButton
            // 
            this.mpDoubleZeroDecButton.AutoEllipsis = true;
            this.mpDoubleZeroDecButton.Location = new System.Drawing.Point(106, 160);
            this.mpDoubleZeroDecButton.Name = "mpDoubleZeroDecButton";
            this.mpDoubleZeroDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpDoubleZeroDecButton.TabIndex = 46;
            this.mpDoubleZeroDecButton.Text = "00";
            this.mpDoubleZeroDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpZeroDecButton
            // 
            this.mpZeroDecButton.AutoEllipsis = true;
            this.mpZeroDecButton.Location = new System.Drawing.Point(6, 160);
            this.mpZeroDecButton.Name = "mpZeroDecButton";
            this.mpZeroDecButton.Size = new System.Drawing.Size(100, 50);
            this.mpZeroDecButton.TabIndex = 39;
            this.mpZeroDecButton.Text = "0";
            this.mpZeroDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpNineDecButton
            // 
            this.mpNineDecButton.AutoEllipsis = true;
            this.mpNineDecButton.Location = new System.Drawing.Point(106, 10);
            this.mpNineDecButton.Name = "mpNineDecButton";
            this.mpNineDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpNineDecButton.TabIndex = 38;
            this.mpNineDecButton.Text = "9";
            this.mpNineDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpEightDecButton
            // 
            this.mpEightDecButton.AutoEllipsis = true;
            this.mpEightDecButton.Location = new System.Drawing.Point(56, 10);
            this.mpEightDecButton.Name = "mpEightDecButton";
            this.mpEightDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpEightDecButton.TabIndex = 37;
            this.mpEightDecButton.Text = "8";
            this.mpEightDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpSevenDecButton
            // 
            this.mpSevenDecButton.AutoEllipsis = true;
            this.mpSevenDecButton.Location = new System.Drawing.Point(6, 10);
            this.mpSevenDecButton.Name = "mpSevenDecButton";
            this.mpSevenDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpSevenDecButton.TabIndex = 36;
            this.mpSevenDecButton.Text = "7";
            this.mpSevenDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpSixDecButton
            // 
            this.mpSixDecButton.AutoEllipsis = true;
            this.mpSixDecButton.Location = new System.Drawing.Point(106, 60);
            this.mpSixDecButton.Name = "mpSixDecButton";
            this.mpSixDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpSixDecButton.TabIndex = 35;
            this.mpSixDecButton.Text = "6";
            this.mpSixDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpFiveDecButton
            // 
            this.mpFiveDecButton.AutoEllipsis = true;
            this.mpFiveDecButton.Location = new System.Drawing.Point(56, 60);
            this.mpFiveDecButton.Name = "mpFiveDecButton";
            this.mpFiveDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpFiveDecButton.TabIndex = 34;
            this.mpFiveDecButton.Text = "5";
            this.mpFiveDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpFourDecButton
            // 
            this.mpFourDecButton.AutoEllipsis = true;
            this.mpFourDecButton.Location = new System.Drawing.Point(6, 60);
            this.mpFourDecButton.Name = "mpFourDecButton";
            this.mpFourDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpFourDecButton.TabIndex = 33;
            this.mpFourDecButton.Text = "4";
            this.mpFourDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpThreeDecButton
            // 
            this.mpThreeDecButton.AutoEllipsis = true;
            this.mpThreeDecButton.Location = new System.Drawing.Point(106, 110);
            this.mpThreeDecButton.Name = "mpThreeDecButton";
            this.mpThreeDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpThreeDecButton.TabIndex = 32;
            this.mpThreeDecButton.Text = "3";
            this.mpThreeDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpTwoDecButton
            // 
            this.mpTwoDecButton.AutoEllipsis = true;
            this.mpTwoDecButton.Location = new System.Drawing.Point(56, 110);
            this.mpTwoDecButton.Name = "mpTwoDecButton";
            this.mpTwoDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpTwoDecButton.TabIndex = 31;
            this.mpTwoDecButton.Text = "2";
            this.mpTwoDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // mpOneDecButton
            // 
            this.mpOneDecButton.AutoEllipsis = true;
            this.mpOneDecButton.Location = new System.Drawing.Point(6, 110);
            this.mpOneDecButton.Name = "mpOneDecButton";
            this.mpOneDecButton.Size = new System.Drawing.Size(50, 50);
            this.mpOneDecButton.TabIndex = 30;
            this.mpOneDecButton.Text = "1";
            this.mpOneDecButton.Click += new System.EventHandler(this.mpDecimalKey_Click);
            // 
            // TouchControls
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(482, 352);
            this.Controls.Add(this.tabControl1);
            this.Controls.Add(this.doneButton);
            this.Controls.Add(this.cancelButton);
            this.DoubleBuffered = true;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Location = new System.Drawing.Point(0, 180);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "TouchControls";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Property Editor";
            this.TopMost = true;
            this.Load += new System.EventHandler(this.TouchControls_Load);
            this.tabControl1.ResumeLayout(false);
            this.numericTab.ResumeLayout(false);
            this.panel1.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.comboTab.ResumeLayout(false);
            this.alphaTab.ResumeLayout(false);
            this.LeftPanel.ResumeLayout(false);
            this.mpIntegerTab.ResumeLayout(false);
            this.groupBox3.ResumeLayout(false);
            this.mpDecimalTab.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.groupBox2.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        /// <summary>
        /// Alphas the key_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void alphaKey_Click(object sender, EventArgs e)
        {
            // The field starts out Selected, so the first key replaces the preset text instead of
            // appending to it.
            if (this.textBox1.Selected)
            {
                this.textBox1.Text = string.Empty;
            }

            // Cleared on every key so later keys append; the Load handler is what sets it back to
            // true.
            this.textBox1.Selected = false;
            // The cast needs a Button sender; every control wired to this handler in
            // InitializeComponent is one.
            var button = (Button)sender;
            // The label must hold at least one character; an empty label would make Substring
            // throw ArgumentOutOfRangeException.
            this.textBox1.Text += button.Text.Substring(0, 1);
            // Shift lasts for one character only: it is cleared after one key and the keys are
            // relabelled. Caps stays on until it is pressed again.
            if (this.shift)
            {
                this.shift = false;
                // Restores the System flat style that shift_Click uses for the released state.
                this.shiftButton.FlatStyle = System.Windows.Forms.FlatStyle.System;
                // Relabelling here turns the letters back to the unshifted codes unless caps is
                // on, since UpdateKeyboard combines the two flags.
                this.UpdateKeyboard();
            }
        }

        #region  Values

        /// <summary>
        /// Gets or sets the value.
        /// </summary>
        /// <value>
        /// The value.
        /// </value>
        public string Value
        {
            get
            {
                // Returns the field, which each Show method overwrites from its own display after
                // ShowDialog returns, so callers read the result here after the Show call.
                return this.value;
            }

            set
            {
                // Every display gets the same text, so whichever tab the Show method selects
                // already holds it. Each Show method later overwrites the field from its own
                // control.
                this.value = value;
                this.textBox1.Text = value;
                // In the Simple style this puts the text in the always-visible edit area, even
                // when it matches none of the items.
                this.comboBox1.Text = value;
                this.comboBox1.SelectedItem = value;
                // The numeric and MP displays get the raw text here; only ShowNumbers rounds it
                // before calling the setter.
                this.numberLabel.Text = value;
                this.mpDecimalLabel.Text = value;
                this.mpIntegerLabel.Text = value;
            }
        }

        #endregion

        #region Number Form

        /// <summary>
        /// Shows the combo.
        /// </summary>
        /// <param name="values">The values.</param>
        /// <param name="title">The title.</param>
        /// <param name="valueIn">The value in.</param>
        public void ShowCombo(ArrayList values, string title, string valueIn)
        {
            // The MP modes hide the border controls and buttons and change the size. Resetting
            // them here lets one instance switch back to a full-size mode.
            this.StartupSetting();
            // The caption replaces the designer's default title on each call, since one instance
            // can serve several Show calls.
            this.Text = title;
            this.Value = valueIn;
            // Index 1 is comboTab.
            this.tabControl1.SelectedIndex = 1;
            // A null values list throws NullReferenceException once the loop starts, after the old
            // items have already been cleared.
            this.comboBox1.Items.Clear();
            // Each element is cast to string. An element of any other type throws
            // InvalidCastException after part of the list has been filled.
            foreach (string item in values)
            {
                // Duplicate strings are added as separate rows; setting SelectedItem later picks
                // the first equal one.
                this.comboBox1.Items.Add(item);
            }

            // The Value setter ran while the previous list was still loaded, so the selection is
            // set again now that the new items exist. If valueIn is not among them, SelectedIndex
            // stays -1.
            this.comboBox1.SelectedItem = valueIn;
            // Blocks until the dialog closes; the new items stay loaded until the next ShowCombo
            // clears them.
            this.ShowDialog(this.ParentForm);

            // When no item is selected, the text typed into the edit area of the Simple-style box
            // becomes the result.
            if (this.comboBox1.SelectedIndex == -1)
            {
                // The Simple style keeps an edit area above the list, so this text can be any
                // string, not only one of the items.
                this.value = this.comboBox1.Text;
            }
            else
            {
                // Only strings were added in the loop above, so the selected item converts back to
                // string.
                this.value = (string)this.comboBox1.SelectedItem;
            }
        }

        /// <summary>
        /// Shows the numbers.
        /// </summary>
        /// <param name="title">The title.</param>
        /// <param name="valueIn">The value in.</param>
        /// <param name="minValue">The minimum value.</param>
        /// <param name="maxValue">The maximum value.</param>
        /// <param name="dp">The dp.</param>
        public void ShowNumbers(string title, string valueIn, long minValue, long maxValue, int dp)
        {
            this.StartupSetting();
            this.Text = title;
            // Parsing and formatting use the invariant culture, so valueIn must use "." as its
            // decimal separator. A null valueIn becomes "0". An empty or non-numeric valueIn
            // throws FormatException before the dialog opens. Math.Round accepts only 0 to 15
            // places and rounds halves to even, so "2.5" with 0 places shows "2" and "3.14159"
            // with 2 places shows "3.14".
            this.Value = Convert.ToString(Math.Round(Convert.ToDouble(valueIn, CultureInfo.InvariantCulture), dp), CultureInfo.InvariantCulture);
            // The bounds are stored after Value has been set; the setter never reads them, only
            // the key handlers do.
            this.minimumValue = minValue;
            this.maximumValue = maxValue;
            // A value of 0 blocks the code-46 key in numberKey_Click; a positive count limits how
            // many characters may follow the first point.
            this.decimalPlaces = dp;
            // Index 0 is numericTab.
            this.tabControl1.SelectedIndex = 0;
            this.numberLabel.Focus();

            // The call returns only after the dialog closes; if no key was pressed, the rounded
            // starting value is still in numberLabel and comes back as the result.
            this.ShowDialog(this.ParentForm);
            // The result is read back whichever button closed the dialog; the form's DialogResult
            // tells OK from Cancel.
            this.value = this.numberLabel.Text;
        }

        /// <summary>
        /// Startups the setting.
        /// </summary>
        private void StartupSetting()
        {
            // FixedSingle with a control box is the full-size frame; the MP setups switch to
            // FixedDialog without one.
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.ControlBox = true;
            this.backSpacebutton.Visible = true;
            this.doneButton.Visible = true;
            this.cancelButton.Visible = true;
            // This outer size fits the full layout; the MP setups shrink the window so that it
            // crops the page down to the pad drawn in its top-left corner.
            this.Size = new Size(488, 377);
        }

        /// <summary>
        /// Make1s the integer startup setting.
        /// </summary>
        private void MPIntegerStartupSetting()
        {
            // With the control box and the Done and Cancel buttons hidden, the pad's own OK key
            // (DialogResult OK) is the on-screen way to close the dialog.
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.ControlBox = false;
            this.backSpacebutton.Visible = false;
            this.doneButton.Visible = false;
            this.cancelButton.Visible = false;
            // 175 by 278 leaves room for the 160-wide display and the 162-wide group box of the
            // integer pad.
            this.Size = new Size(175, 278);
        }

        /// <summary>
        /// Make1s the decimal startup setting.
        /// </summary>
        private void MPDecimalStartupSetting()
        {
            // Same frame changes as the integer setup; only the size differs.
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.ControlBox = false;
            this.backSpacebutton.Visible = false;
            this.doneButton.Visible = false;
            this.cancelButton.Visible = false;
            // 224 by 272 fits the decimal pad, whose group box is 212 wide with the enter and
            // backspace keys in a fourth column.
            this.Size = new Size(224, 272);
        }

        /// <summary>
        /// Make1s the decimal.
        /// </summary>
        /// <param name="title">The title.</param>
        /// <param name="valueIn">The value in.</param>
        /// <param name="minValue">The minimum value.</param>
        /// <param name="maxValue">The maximum value.</param>
        /// <param name="dp">The dp.</param>
        public void ShowMPDecimal(string title, string valueIn, long minValue, long maxValue, int dp)
        {
            this.MPDecimalStartupSetting();
            this.Text = title;
            // Unlike ShowNumbers, the value is not rounded here; the text is shown as given.
            this.Value = valueIn;
            // The bounds feed mpDecimalKey_Click, and dp caps the characters allowed after the
            // first point there.
            this.minimumValue = minValue;
            this.maximumValue = maxValue;
            this.decimalPlaces = dp;
            // Index 4 is mpDecimalTab.
            this.tabControl1.SelectedIndex = 4;
            this.mpDecimalLabel.Focus();

            this.ShowDialog(this.ParentForm);
            // The text comes back as typed: it may end in a point, be empty after backspacing, or
            // sit below minimumValue, since low entries are only warned about.
            this.value = this.mpDecimalLabel.Text;
        }

        /// <summary>
        /// Make1s the integer.
        /// </summary>
        /// <param name="title">The title.</param>
        /// <param name="valueIn">The value in.</param>
        /// <param name="minValue">The minimum value.</param>
        /// <param name="maxValue">The maximum value.</param>
        public void ShowMPInteger(string title, string valueIn, long minValue, long maxValue)
        {
            this.MPIntegerStartupSetting();
            this.Text = title;
            // valueIn is neither rounded nor checked against the bounds before it is shown.
            this.Value = valueIn;
            // decimalPlaces keeps whatever an earlier call set, but the integer pad never reads
            // it.
            this.maximumValue = maxValue;
            // Max is stored before min here, the reverse of the other Show methods; nothing reads
            // either until a key is pressed, so the order has no effect.
            this.minimumValue = minValue;
            // Index 3 is mpIntegerTab.
            this.tabControl1.SelectedIndex = 3;
            this.mpIntegerLabel.Focus();

            this.ShowDialog(this.ParentForm);
            // As with the decimal pad, the text may be empty or below the minimum when it comes
            // back.
            this.value = this.mpIntegerLabel.Text;
        }

        #endregion

        /// <summary>
        /// Shows the keys.
        /// </summary>
        /// <param name="title">The title.</param>
        /// <param name="valueIn">The value in.</param>
        public void ShowKeys(string title, string valueIn)
        {
            this.StartupSetting();
            this.Text = title;
            // The keyboard keeps the shift, caps and layout state left by an earlier ShowKeys on
            // this instance, since nothing here resets them.
            this.Value = valueIn;
            // Index 2 is alphaTab.
            this.tabControl1.SelectedIndex = 2;
            this.ShowDialog(this.ParentForm);
            // The returned text holds whatever the keys typed, including characters from the
            // EXTENDED or SYSMBOLS layouts.
            this.value = this.textBox1.Text;
        }

        /// <summary>
        /// Make1s the integer key_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void mpIntegerKey_Click(object sender, EventArgs e)
        {
            if (this.mpIntegerLabel.Selected)
            {
                this.mpIntegerLabel.Text = string.Empty;
            }

            // Cleared on every key so the next digit appends; a leading zero is therefore kept, so
            // 0 then 5 gives 05, which parses as 5 but comes back as 05.
            this.mpIntegerLabel.Selected = false;
            var b = (Button)sender;
            var senderText = b.Text;
            // Appends the whole label; this pad has no point key, so no fraction checks follow,
            // unlike the numeric and decimal handlers.
            this.mpIntegerLabel.Text += senderText;
            this.mpIntegerLabel.Focus();
            try
            {
                // Both bounds are longs compared with the parsed double; above 2 to the power 53
                // the conversion rounds, so very large bounds compare approximately.
                MethodInvoker del = delegate
           {
                // Below the minimum, only a warning is shown and the digit stays, so more digits
                // can still bring the entry into range. With a minimum of 10, "1" warns but "15"
                // then passes.
                if (Convert.ToDouble(this.mpIntegerLabel.Text, CultureInfo.InvariantCulture) < this.minimumValue)
                {
                    CustomMessageBox.Show(
                        this,
                        this.m_ApplicationData.LanguageResource.GetString("Minimum value") + " " + this.minimumValue + " "
                        + this.m_ApplicationData.LanguageResource.GetString("allowed"),
                        this.m_ApplicationData.LanguageResource.GetString("Input Error"),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning,
                        MessageBoxDefaultButton.Button1,
                        this.m_ApplicationData.MBOption);
                }

                // The text is parsed a second time with no change in between; with minimumValue
                // above maximumValue, one entry could draw both warnings.
                if (Convert.ToDouble(this.mpIntegerLabel.Text, CultureInfo.InvariantCulture) > this.maximumValue)
                {
                    CustomMessageBox.Show(
                        this,
                        this.m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + this.maximumValue + " "
                         + this.m_ApplicationData.LanguageResource.GetString("allowed"),
                        this.m_ApplicationData.LanguageResource.GetString("Input Error"),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning,
                        MessageBoxDefaultButton.Button1,
                        this.m_ApplicationData.MBOption);
                    // Above the maximum, the key just pressed is removed again. With a maximum of
                    // 100, "10" then "5" gives "105", shows the warning, and goes back to "10".
                    this.mpIntegerLabel.Text = this.mpIntegerLabel.Text.Substring(0, this.mpIntegerLabel.Text.Length - senderText.Length);
                }

           };
                // DynamicInvoke wraps anything the delegate throws in a TargetInvocationException,
                // which is why that type is caught. For example, a FormatException from parsing
                // text that is not a number arrives as InnerException.
                del.DynamicInvoke();
            }
            catch (System.Reflection.TargetInvocationException ex)
            {
                // The inner exception's message is used as a key for GetString rather than being
                // shown as it is.
                CustomMessageBox.Show(
                    this.m_ApplicationData.LanguageResource.GetString(ex.InnerException.Message),
                    this.m_ApplicationData.LanguageResource.GetString("Validation Error"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information,
                    MessageBoxDefaultButton.Button1,
                    this.m_ApplicationData.MBOption);
            }
        }

        /// <summary>
        /// Numbers the key_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void numberKey_Click(object sender, EventArgs e)
        {
            if (this.numberLabel.Selected)
            {
                this.numberLabel.Text = string.Empty;
            }

            // Cleared on every key so later keys append; after a backspace has already cleared it,
            // the next key appends to the empty text.
            this.numberLabel.Selected = false;
            var b = (Button)sender;
            var senderText = b.Text;
            // The first character classifies the key; a key with empty text would throw
            // IndexOutOfRangeException here.
            char senderKey = senderText[0];
            // Only the code of the key's first character is compared against 46 below.
            int ascKey = senderKey;

            //// Decimal Places is zero
            //// Only entered number can be allowed
            if ((this.decimalPlaces == 0 && ascKey != 46) || this.decimalPlaces > 0)
            {
                // This branch runs for every key when decimalPlaces is above 0, and for every key
                // except code 46 when it is 0. When decimalPlaces is negative it never runs, so
                // nothing is appended. When the field was still selected, the text has already
                // been cleared, so that case leaves it empty.
                this.numberLabel.Text += senderText;
                if (!string.IsNullOrEmpty(this.numberLabel.Text))
                {
                    // Ordinal search finds the first point, so later points count as fraction
                    // characters. With 2 places, 5 then the point key gives 5. with an empty
                    // fraction, so that point is kept.
                    if (this.numberLabel.Text.IndexOf(".", 0, this.numberLabel.Text.Length, StringComparison.Ordinal) >= 0)
                    {
                        // temp holds everything after the first point. With 2 places, "1.23" then
                        // "4" gives a temp of "234", which is too long, so the "4" is removed. A
                        // second code-46 key after fraction digits is also removed: "1.2" then "."
                        // goes back to "1.2".
                        string temp = this.numberLabel.Text.Substring(this.numberLabel.Text.IndexOf(".", 0, this.numberLabel.Text.Length, StringComparison.Ordinal) + 1);

                        //// check point availability
                        if (temp.Length > this.decimalPlaces)
                        {
                            // The removal uses senderText.Length, so a key with a multi-character
                            // label is undone as a whole.
                            this.numberLabel.Text = this.numberLabel.Text.Substring(0, this.numberLabel.Text.Length - senderText.Length);
                        }
                        else if (!string.IsNullOrEmpty(temp) && ascKey == 46)
                        {
                            //// check point availability
                            this.numberLabel.Text = this.numberLabel.Text.Substring(0, this.numberLabel.Text.Length - senderText.Length);
                        }
                    }
                }

                // Focus is requested only in the branch that appends; a point key blocked by 0
                // places never reaches it.
                this.numberLabel.Focus();
            }

            // Keys with code 46 skip the range check completely.
            if (ascKey != 46)
            {
                try
                {
                    MethodInvoker del = delegate
                    {
                        if (Convert.ToDouble(this.numberLabel.Text, CultureInfo.InvariantCulture) < this.minimumValue)
                        {
                            CustomMessageBox.Show(
                                this,
                                this.m_ApplicationData.LanguageResource.GetString("Minimum value") + " " + this.minimumValue + " "
                                + this.m_ApplicationData.LanguageResource.GetString("allowed"),
                                this.m_ApplicationData.LanguageResource.GetString("Input Error"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning,
                                MessageBoxDefaultButton.Button1,
                                this.m_ApplicationData.MBOption);
                        }

                        // With a maximum of 50 and 2 places, 4.9 then 9 gives 4.99 and passes; 49
                        // then 1 gives 491, which is warned about and cut back to 49.
                        if (Convert.ToDouble(this.numberLabel.Text, CultureInfo.InvariantCulture) > this.maximumValue)
                        {
                            CustomMessageBox.Show(
                                this,
                                this.m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + this.maximumValue + " "
                                + this.m_ApplicationData.LanguageResource.GetString("allowed"),
                                this.m_ApplicationData.LanguageResource.GetString("Input Error"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning,
                                MessageBoxDefaultButton.Button1,
                                this.m_ApplicationData.MBOption);
                            // As on the integer pad, only an entry above the maximum loses its
                            // last key; an entry below the minimum is only warned about.
                            this.numberLabel.Text = this.numberLabel.Text.Substring(0, this.numberLabel.Text.Length - senderText.Length);
                        }
                    };
                    del.DynamicInvoke();
                }
                catch (System.Reflection.TargetInvocationException ex)
                {
                // Parse errors use an Information icon under a Validation Error caption, while the
                // range errors above use a Warning icon under Input Error.
                CustomMessageBox.Show(
                    this.m_ApplicationData.LanguageResource.GetString(ex.InnerException.Message),
                    this.m_ApplicationData.LanguageResource.GetString("Validation Error"),
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information,
                    MessageBoxDefaultButton.Button1,
                    this.m_ApplicationData.MBOption);
                }
            }
        }

        /// <summary>
        /// Backs the space_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void backSpace_Click(object sender, EventArgs e)
        {
            // On a field that has not been touched, backspace clears the whole preset text rather
            // than one character. The length check stops Remove from running on an empty string.
            if (this.textBox1.Selected)
            {
                this.textBox1.Text = string.Empty;
            }

            this.textBox1.Selected = false;
            if (this.textBox1.Text.Length > 0)
            {
                var tempText = this.textBox1.Text;
                tempText = tempText.Remove(tempText.Length - 1, 1);
                // Removes the last UTF-16 unit, which is one typed character for every key on this
                // keyboard, since each key and the space bar type a single char.
                this.textBox1.Text = tempText;
            }
        }

        /// <summary>
        /// Comboes the box1_ draw item.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="DrawItemEventArgs"/> instance containing the event data.</param>
        private void ComboBox1_DrawItem(object sender, DrawItemEventArgs e)
        {
            // DrawBackground fills the row in the highlight or normal colour that the event's
            // state selects.
            e.DrawBackground();
            // Every row gets a 1-pixel ControlDark outline, including calls with index -1, which
            // get only the background, outline and focus rectangle.
            var pen = new Pen(SystemColors.ControlDark, 1);
            e.Graphics.DrawRectangle(pen, e.Bounds);

            // Rows are drawn in the combo's own font, the 18-point font set in the designer.
            var fontO = this.comboBox1.Font;
            if (e.Index >= 0)
            {
                // The cast relies on every item being a string, as ShowCombo adds them; the text
                // is drawn in black whatever the selection state.
                e.Graphics.DrawString(
                    (string)this.comboBox1.Items[e.Index],
                    fontO,
                    Brushes.Black,
                    new RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height));
            }

            // Draws the focus outline only when the event's state includes focus.
            e.DrawFocusRectangle();
        }

        /// <summary>
        /// Shifts the click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void shift_Click(object sender, EventArgs e)
        {
            // A second press before any letter is typed cancels the pending shift.
            if (this.shift)
            {
                this.shift = false;
                this.shiftButton.FlatStyle = System.Windows.Forms.FlatStyle.System;
            }
            else
            {
                this.shift = true;
                // A Popup flat style marks the active state; caps and the layout toggles use the
                // same convention.
                this.shiftButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            }

            // Relabels at once, so the keys show the shifted codes before the next letter is
            // pressed; with caps already on, the labels do not change.
            this.UpdateKeyboard();
        }

        /// <summary>
        /// Updates the keyboard.
        /// </summary>
        private void UpdateKeyboard()
        {
            char keyChar = '0';
            Button tempButton = null;
            // Holds the code, or in SYSMBOLS the table index, given to the first key of each list.
            int rangeStart = 48;
            // A layout value that none of the three cases names falls to default and leaves every
            // label as it was.
            switch (this.keyboardLayout)
            {
                case KeyboardLayout.ALPHA:
                    rangeStart = 48;
                    for (int i = 0; i < this.alphaNumKeys.Count; i++)
                    {
                        // Shift and caps are joined with OR, so shift pressed while caps is on
                        // changes nothing; the test gives the same answer on each pass of the
                        // loop.
                        if (this.shift || this.caps)
                        {
                            // 33 + 9 = 42, so the shifted digit row covers codes 33 to 42, against
                            // 48 to 57 unshifted.
                            rangeStart = 33;
                        }

                        tempButton = (Button)this.alphaNumKeys[i];
                        // Each key shows rangeStart plus its list position, so alphaNumKeys and
                        // alphaKeys must stay in the order the constructor adds them. With shift
                        // or caps the digit row starts at 33 instead of 48. For example, the key
                        // at i = 3 gets code 36 instead of 51.
                        keyChar = (char)(rangeStart + i);
                        // Button.Text treats a single '&' as a mnemonic marker and does not draw
                        // it, so the label is doubled. alphaKey_Click types only the first
                        // character of the label, so the key still enters one '&'.
                        if (keyChar == '&')
                        {
                            tempButton.Text = "&&";
                        }
                        else
                        {
                            tempButton.Text = keyChar.ToString();
                        }
                    }

                    // The 26 letter keys get codes 97 to 122, or 65 to 90 with shift or caps,
                    // which is 32 lower.
                    rangeStart = 97;
                    for (int i = 0; i < this.alphaKeys.Count; i++)
                    {
                        if (this.shift || this.caps)
                        {
                            rangeStart = 65;
                        }

                        tempButton = (Button)this.alphaKeys[i];
                        keyChar = (char)(rangeStart + i);

                        // No ampersand test is needed here, because neither letter range contains
                        // that character.
                        tempButton.Text = keyChar.ToString();
                    }

                    break;
                case KeyboardLayout.EXTENDED:
                    // Without shift or caps, the digit row gets codes 224 to 233 and the letters
                    // get 235 to 260. With shift or caps both sets move down by 32, to 192 to 201
                    // and 203 to 228. Codes 234 and 202 are never assigned to a key.
                    rangeStart = 224;
                    for (int i = 0; i < this.alphaNumKeys.Count; i++)
                    {
                        if (this.shift || this.caps)
                        {
                            // These rows need no ampersand test either, since their codes start at
                            // 192.
                            rangeStart = 192;
                        }

                        tempButton = (Button)this.alphaNumKeys[i];
                        keyChar = (char)(rangeStart + i);
                        // The cast treats the code as a UTF-16 value, so codes above 127 show as
                        // non-ASCII characters rather than bytes of a code page.
                        tempButton.Text = keyChar.ToString();
                    }

                    rangeStart = 235;
                    for (int i = 0; i < this.alphaKeys.Count; i++)
                    {
                        if (this.shift || this.caps)
                        {
                            rangeStart = 203;
                        }

                        tempButton = (Button)this.alphaKeys[i];
                        // With caps on, the last key, at i = 25, gets 203 + 25 = 228; without
                        // shift or caps, the first key gets 235.
                        keyChar = (char)(rangeStart + i);
                        tempButton.Text = keyChar.ToString();
                    }

                    break;
                case KeyboardLayout.SYSMBOLS:
                    // From here rangeStart is an index into extendedRange rather than a character
                    // code.
                    rangeStart = 0;
                    for (int i = 0; i < this.alphaNumKeys.Count; i++)
                    {
                        tempButton = (Button)this.alphaNumKeys[i];
                        // In this layout the digit row takes extendedRange entries 0 to 9 and the
                        // letter keys take entries 10 to 35. That uses all 36 entries of the
                        // table, so adding a key to either list, or shortening the table, throws
                        // IndexOutOfRangeException.
                        keyChar = (char)this.extendedRange[rangeStart + i];
                        // Table values go through the same ampersand test as the ALPHA digit row,
                        // so the table may hold that character without its label vanishing.
                        if (keyChar == '&')
                        {
                            tempButton.Text = "&&";
                        }
                        else
                        {
                            tempButton.Text = keyChar.ToString();
                        }
                    }

                    // Letter keys continue right after the ten digit-row entries.
                    rangeStart = 10;
                    for (int i = 0; i < this.alphaKeys.Count; i++)
                    {
                        tempButton = (Button)this.alphaKeys[i];
                        keyChar = (char)this.extendedRange[rangeStart + i];
                        if (keyChar == '&')
                        {
                            tempButton.Text = "&&";
                        }
                        else
                        {
                            tempButton.Text = keyChar.ToString();
                        }
                    }

                    // The five extra symbol keys read fixed table positions 3, 4, 34, 23 and 11.
                    // Those entries already appear on main keys (alphaNumKeys[3], alphaNumKeys[4],
                    // alphaKeys[24], alphaKeys[13] and alphaKeys[1]). Reordering extendedRange
                    // changes both sets of labels.
                    this.symbol1Button.Text = ((char)this.extendedRange[3]).ToString();
                    // The symbol keys are only relabelled in this case, so switching to EXTENDED
                    // afterwards leaves these labels on them.
                    this.symbol2Button.Text = ((char)this.extendedRange[4]).ToString();
                    this.symbol3Button.Text = ((char)this.extendedRange[34]).ToString();
                    this.symbol4Button.Text = ((char)this.extendedRange[23]).ToString();
                    this.symbol5Button.Text = ((char)this.extendedRange[11]).ToString();

                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Numbers the back space_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void numberBackSpace_Click(object sender, EventArgs e)
        {
            // Same rule as the text field: the first backspace on an untouched value clears it
            // completely.
            if (this.numberLabel.Selected)
            {
                this.numberLabel.Text = string.Empty;
            }

            this.numberLabel.Selected = false;
            if (this.numberLabel.Text.Length > 0)
            {
                var tempText = this.numberLabel.Text;
                tempText = tempText.Remove(tempText.Length - 1, 1);

                // No range check runs after a deletion, so removing digits can leave the entry
                // below minimumValue without a warning.
                this.numberLabel.Text = tempText;
                // Focus is requested only when a character was removed; clearing a still-selected
                // value leaves focus where it was.
                this.numberLabel.Focus();
            }
        }

        /// <summary>
        /// Make1s the integer back space_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void mpBackspaceIntButton_Click(object sender, EventArgs e)
        {
            // Same rule for the integer pad: the first backspace on an untouched value clears it
            // completely.
            if (this.mpIntegerLabel.Selected)
            {
                this.mpIntegerLabel.Text = string.Empty;
            }

            this.mpIntegerLabel.Selected = false;
            if (this.mpIntegerLabel.Text.Length > 0)
            {
                var tempText = this.mpIntegerLabel.Text;
                tempText = tempText.Remove(tempText.Length - 1, 1);

                // As on the numeric tab, deleting runs no range check, so 15 with a minimum of 10
                // becomes 1 without a warning.
                this.mpIntegerLabel.Text = tempText;
                this.mpIntegerLabel.Focus();
            }
        }

        /// <summary>
        /// Letterses the toggle_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void lettersToggle_Click(object sender, EventArgs e)
        {
            this.lettersToggle.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.foreignToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.numbersToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;

            // The layout is stored before UpdateKeyboard reads it; swapping the two would relabel
            // the keys for the previous layout.
            this.keyboardLayout = KeyboardLayout.ALPHA;
            this.symbol1Button.Visible = false;
            this.symbol2Button.Visible = false;
            this.symbol3Button.Visible = false;
            this.symbol4Button.Visible = false;
            this.symbol5Button.Visible = false;
            this.UpdateKeyboard();
            // Shift and caps come back with their flags unchanged; UpdateKeyboard has already
            // applied them to the new labels.
            this.shiftButton.Enabled = true;
            this.capsbutton.Enabled = true;
        }

        /// <summary>
        /// Foreigns the toggle_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void foreignToggle_Click(object sender, EventArgs e)
        {
            this.lettersToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.foreignToggle.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.numbersToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;

            // EXTENDED shows the symbol keys, but UpdateKeyboard does not relabel them in this
            // layout.
            this.keyboardLayout = KeyboardLayout.EXTENDED;
            this.symbol1Button.Visible = true;
            this.symbol2Button.Visible = true;
            this.symbol3Button.Visible = true;
            this.symbol4Button.Visible = true;
            this.symbol5Button.Visible = true;
            // With shift or caps still set from before, this first relabel already uses the lower
            // starts of 192 and 203.
            this.UpdateKeyboard();
            this.shiftButton.Enabled = true;
            this.capsbutton.Enabled = true;
        }

        /// <summary>
        /// Numberses the toggle_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void numbersToggle_Click(object sender, EventArgs e)
        {
            this.lettersToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.foreignToggle.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.numbersToggle.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            // Stored first for the same reason as in the other toggles: UpdateKeyboard reads it at
            // the end of this method.
            this.keyboardLayout = KeyboardLayout.SYSMBOLS;

            this.symbol1Button.Visible = true;
            this.symbol2Button.Visible = true;
            this.symbol3Button.Visible = true;
            this.symbol4Button.Visible = true;
            this.symbol5Button.Visible = true;
            // The symbol layout reads neither shift nor caps, so both are disabled. Their flags
            // keep their last values and apply again when another layout is chosen.
            this.shiftButton.Enabled = false;
            this.capsbutton.Enabled = false;
            // Called after disabling shift and caps; the SYSMBOLS case ignores both flags, so the
            // order does not alter the labels.
            this.UpdateKeyboard();
        }

        /// <summary>
        /// Spaces the click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void space_Click(object sender, EventArgs e)
        {
            if (this.textBox1.Selected)
            {
                this.textBox1.Text = string.Empty;
            }

            // Cleared on every press so that further keys append after the space.
            this.textBox1.Selected = false;
            // Space does not clear a pending shift.
            this.textBox1.Text += " ";
        }

        /// <summary>
        /// Caps the button_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void capsbutton_Click(object sender, EventArgs e)
        {
            // Caps and shift are separate flags; turning caps off leaves a pending shift in place,
            // so the letters stay upper case until one is typed.
            if (this.caps)
            {
                this.capsbutton.FlatStyle = System.Windows.Forms.FlatStyle.System;
                this.caps = false;
            }
            else
            {
                this.capsbutton.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
                this.caps = true;
            }

            // Relabels at once; while the SYSMBOLS layout is active this button is disabled, so it
            // cannot change those labels.
            this.UpdateKeyboard();
        }

        /// <summary>
        /// Handles the Paint event of the panel1 control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="PaintEventArgs"/> instance containing the event data.</param>
        private void panel1_Paint(object sender, PaintEventArgs e)
        {
        }

        /// <summary>
        /// Handles the Load event of the TouchControls control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void TouchControls_Load(object sender, EventArgs e)
        {
            // Marking every label Selected makes the first key on any pad replace the preset text
            // instead of appending to it. The localised captions are applied here as well as in
            // the constructor.
            this.numberLabel.Selected = true;
            this.textBox1.Selected = true;
            this.mpDecimalLabel.Selected = true;
            this.mpIntegerLabel.Selected = true;
            this.doneButton.Text = this.m_ApplicationData.LanguageResource.GetString("Done");
            this.cancelButton.Text = this.m_ApplicationData.LanguageResource.GetString("Cancel");
            // Only groupBox1 has a caption to translate; the MP group boxes have no text.
            this.groupBox1.Text = this.m_ApplicationData.LanguageResource.GetString("Keypad");
       }

        /// <summary>
        /// Make1s the decimal back space_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void mpBackspaceDecButton_Click(object sender, EventArgs e)
        {
            // Same rule for the decimal pad: the first backspace on an untouched value clears it
            // completely.
            if (this.mpDecimalLabel.Selected)
            {
                this.mpDecimalLabel.Text = string.Empty;
            }

            this.mpDecimalLabel.Selected = false;
            if (this.mpDecimalLabel.Text.Length > 0)
            {
                var tempText = this.mpDecimalLabel.Text;
                tempText = tempText.Remove(tempText.Length - 1, 1);

                this.mpDecimalLabel.Text = tempText;
                // Focus is requested only after a character is actually removed, as on the other
                // pads.
                this.mpDecimalLabel.Focus();
            }
        }

        /// <summary>
        /// Make1s the decimal key_ click.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void mpDecimalKey_Click(object sender, EventArgs e)
        {
            if (this.mpDecimalLabel.Selected)
            {
                this.mpDecimalLabel.Text = string.Empty;
            }

            this.mpDecimalLabel.Selected = false;
            var b = (Button)sender;
            var senderText = b.Text;
            // The first character classifies the key, so the 00 key counts as a digit; an empty
            // label would throw IndexOutOfRangeException.
            char senderKey = senderText[0];
            int ascKey = senderKey;

                // Unlike the numeric tab, no key is blocked before it is appended here. With 0
                // decimal places, "5" then a code-46 key stays as "5.", but any digit after it is
                // removed because temp then has more than 0 characters.
                this.mpDecimalLabel.Text += senderText;
                if (!string.IsNullOrEmpty(this.mpDecimalLabel.Text))
                {
                    // Ordinal search for the first point, so a second point key after fraction
                    // digits is removed by the branch below.
                    if (this.mpDecimalLabel.Text.IndexOf(".", 0, this.mpDecimalLabel.Text.Length, StringComparison.Ordinal) >= 0)
                    {
                        // Worked example for the "00" key with 2 places: "1.2" then "00" gives a
                        // temp of "200". Both zeros are removed together, so the text stays "1.2"
                        // rather than "1.20".
                        string temp = this.mpDecimalLabel.Text.Substring(this.mpDecimalLabel.Text.IndexOf(".", 0, this.mpDecimalLabel.Text.Length, StringComparison.Ordinal) + 1);

                        //// check point availability
                        if (temp.Length > this.decimalPlaces)
                        {
                            // With 2 places, 1.2 then 5 gives a temp of 25 and stays; 1.25 then 5
                            // gives 255 and loses the 5.
                            this.mpDecimalLabel.Text = this.mpDecimalLabel.Text.Substring(0, this.mpDecimalLabel.Text.Length - senderText.Length);
                        }
                        else if (!string.IsNullOrEmpty(temp) && ascKey == 46)
                        {
                            //// check point availability
                            this.mpDecimalLabel.Text = this.mpDecimalLabel.Text.Substring(0, this.mpDecimalLabel.Text.Length - senderText.Length);
                        }
                    }
                }

                this.mpDecimalLabel.Focus();

            // A point key is not parsed, so 5. is only checked once a digit follows, for example
            // 5.7 against both bounds.
            if (ascKey != 46)
            {
                try
                {
                    MethodInvoker del = delegate
                {
                    // Text that is not a number, such as an empty display, throws FormatException
                    // here and ends in the catch below.
                    if (Convert.ToDouble(this.mpDecimalLabel.Text, CultureInfo.InvariantCulture) < this.minimumValue)
                    {
                        CustomMessageBox.Show(
                            this,
                            this.m_ApplicationData.LanguageResource.GetString("Minimum value") + " " + this.minimumValue + " "
                            + this.m_ApplicationData.LanguageResource.GetString("allowed"),
                            this.m_ApplicationData.LanguageResource.GetString("Input Error"),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning,
                            MessageBoxDefaultButton.Button1,
                            this.m_ApplicationData.MBOption);
                    }

                    // With a maximum of 99, 9 then 00 gives 900, which is warned about and cut
                    // back to 9.
                    if (Convert.ToDouble(this.mpDecimalLabel.Text, CultureInfo.InvariantCulture) > this.maximumValue)
                    {
                        CustomMessageBox.Show(
                            this,
                            this.m_ApplicationData.LanguageResource.GetString("Maximum of") + " " + this.maximumValue + " "
                            + this.m_ApplicationData.LanguageResource.GetString("allowed"),
                            this.m_ApplicationData.LanguageResource.GetString("Input Error"),
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning,
                            MessageBoxDefaultButton.Button1,
                            this.m_ApplicationData.MBOption);
                        // Removes the whole last key, so the "00" key is undone as a unit.
                        this.mpDecimalLabel.Text = this.mpDecimalLabel.Text.Substring(0, this.mpDecimalLabel.Text.Length - senderText.Length);
                    }

                };
                    del.DynamicInvoke();
                }
                catch (System.Reflection.TargetInvocationException ex)
                {
                    // Unlike the range warnings, this report passes no owner form to
                    // CustomMessageBox.Show.
                    CustomMessageBox.Show(
                        this.m_ApplicationData.LanguageResource.GetString(ex.InnerException.Message),
                        this.m_ApplicationData.LanguageResource.GetString("Validation Error"),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1,
                        this.m_ApplicationData.MBOption);
                }
            }
        }

        /// <summary>
        /// Handles the Paint event of the panel2 control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="PaintEventArgs"/> instance containing the event data.</param>
        private void panel2_Paint(object sender, PaintEventArgs e)
        {
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the tabControl1 control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        private void tabControl1_SelectedIndexChanged(object sender, EventArgs e)
        {
        }
    }
}
