/*
 * Operates a scale remotely: it shows the scale's display and turns mouse clicks on two keyboard
 * pictures into keystroke writes. Once the form is shown it opens an XS service-port driver. Each
 * timer tick starts a background read of DISPLAY_BITMAP, which is drawn into pictureBox1 on
 * completion, and the timer is then re-armed, so polls never overlap. One mutex serializes the
 * worker's polls and the UI thread's keystrokes, and any null response closes the form.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Driver_Adapter;
using log4net;
using GalleNix;

namespace RUA_Interface
{
    public partial class RemoteControlXs : Form
    {
        private static ILog m_Logger = LogManager.GetLogger(typeof(RemoteControlXs));
        /// <summary>
        /// Pseudo scan code that DoKeystroke turns into a service-switch write instead of a
        /// keystroke.
        /// </summary>
        private const Int32 SERVICE_SCANCODE = 9999;
        /// <summary>
        /// Grid sizes that split each keyboard picture into equal cells; membraneKeys has 15 × 4 =
        /// 60 entries and tactileKeys 6 × 4 = 24, one for each cell.
        /// </summary>
        private const Int32 MEMBRANE_KEYBOARD_COLUMNS = 15;
        private const Int32 MEMBRANE_KEYBOARD_ROWS = 4;
        private const Int32 TACTILE_KEYBOARD_COLUMNS = 6;
        private const Int32 TACTILE_KEYBOARD_ROWS = 4;

        private const string PRESSED = "PRESSED";
        private const string RELEASED = "RELEASED";
        DriverInterface.IDriver m_driver;
        private string ip;
        private int port;

        /// <summary>
        /// Its completion handler runs on the UI thread and reads displayResponse, which DoWork
        /// sets.
        /// </summary>
        private BackgroundWorker backgroundWorker = new BackgroundWorker();
        private Response displayResponse;
        private Mutex mutex = new Mutex();

        /// <summary>
        /// Scan codes indexed by GetKeyIndex, row by row from the top-left cell of the picture.
        /// </summary>
        private int[] tactileKeys = { 78, 64, 50, 36, 22, 8, 79, 65, 51, 37, 23, 9, 71, 57, 43, 29, 15, 1, 72, 58, 44, 30, 16, 2 };
        private int[] membraneKeys = { 48, 47, 46, 45, 56, 55, 52, 49, 54, 53,
                                        66, 80, 82, 77, 84, 34, 33, 32, 31, 42,
                                        41, 38, 35, 40, 39, 67, 68, 63, 75, 74,
                                        20, 19, 18, 17, 28, 27, 24, 21, 26, 25,
                                        69, 70, 59, 76, 73,  6,  5,  4,  3, 14,
                                        13, 10,  7, 12, 11, 60, 61, 62,  0,  0 };

        public RemoteControlXs(string ip, int port, bool serviceMode)
        {
            InitializeComponent();
            this.ip = ip;
            this.port = port;
            this.Text = string.Format("{0} {1}", this.Text, ip);
            if (serviceMode == true)
            {
                button_Service.Visible = true;
                // Places the service button over the last two cells of the membrane grid's bottom
                // row: with the designer's 600 × 160 picture each cell is 40 × 40, giving location
                // (553, 296) and size 80 × 40.
                float keyWidth = (float)pictureBox_Membrane.Width / MEMBRANE_KEYBOARD_COLUMNS; //x
                float keyHeight = (float)pictureBox_Membrane.Height / MEMBRANE_KEYBOARD_ROWS; //y
                button_Service.Location = new Point((int)(pictureBox_Membrane.Location.X + pictureBox_Membrane.Width - keyWidth * 2),
                                                     (int)(pictureBox_Membrane.Location.Y + pictureBox_Membrane.Height - keyHeight * 1));
                button_Service.Width = (int)(keyWidth * 2);
                button_Service.Height = (int)(keyHeight * 1);
            }
        }
        private void RemoteControlXS_Shown(object sender, EventArgs e)
        {
            try
            {
                RUAInterface.Init(100, 100, null);
                m_driver = RUA_Interface.DriverInterface.CreateDriver(ip, port, "XS", RUA_Interface.DriverInterface.DriverType_Wrapper.ServicePort);
                m_driver.open();
                // Handlers are attached and the timer started only after open succeeds, so no poll
                // can run on an unopened driver.
                backgroundWorker.DoWork += new DoWorkEventHandler(backgroundWorker_DoWork);
                backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(backgroundWorker_RunWorkerCompleted);
                timer1.Enabled = true;
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                ABMessageBox.Show("Cannot connect to scale");
                this.Close();
            }
        }

        private void RemoteControlXS_FormClosing(object sender, FormClosingEventArgs e)
        {
            try
            {
                // Stops new polls, and swallows errors from closing the driver so that the form
                // still closes.
                timer1.Enabled = false;
                if (m_driver != null)
                {
                    m_driver.close();
                }
            }
            catch (Exception)
            {
            }
        }

        private void timer1_Tick(object sender, EventArgs e)
        {
            // The completion handler is the only code that re-enables the timer, so RunWorkerAsync
            // is never called while the worker is busy.
            timer1.Enabled = false;
            backgroundWorker.RunWorkerAsync();
        }

        public void backgroundWorker_DoWork(object sender, DoWorkEventArgs e)
        {
            ICollection<Driver_Adapter.Field> metaData = new List<Driver_Adapter.Field>();
            metaData.Add(new Driver_Adapter.Field("TABLE_ID", "DISPLAY_BITMAP"));
            metaData.Add(new Driver_Adapter.Field("ACTION_ID", "READ"));

            Driver_Adapter.Instruction instruction = new Driver_Adapter.Instruction(Table.TableActionEnum.Read);

            // A timeout of -1 waits for the mutex without limit, so a poll waits behind a pending
            // keystroke rather than being skipped.
            displayResponse = SendAndReceive(metaData, instruction, -1);
        }

        /// <summary>
        /// Each record's width, height and hex value are drawn, and a later record replaces the
        /// image from an earlier one; polling resumes only when a response arrived.
        /// </summary>
        private void backgroundWorker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (displayResponse != null)
            {
                foreach (ResponseRecord record in displayResponse.Records)
                {
                    int width = 0;
                    int height = 0;
                    string hexString = null;
                    foreach (ResponseField field in record.PayloadFields)
                    {
                        if ("width" == field.Name)
                            width = int.Parse(field.Value);
                        if ("height" == field.Name)
                            height = int.Parse(field.Value);
                        if ("value" == field.Name)
                            hexString = field.Value;
                    }
                    drawBitmap(pictureBox1, width, height, StringToByteArray(hexString));
                }
                timer1.Enabled = true;
            }
            else
            {
                this.Close();
            }
        }
        /// <summary>
        /// Turns pairs of hex digits into bytes, e.g. "0AFF" gives { 0x0A, 0xFF }; it expects a
        /// non-null string with an even number of digits.
        /// </summary>
        private byte[] StringToByteArray(string hex)
        {
            return Enumerable.Range(0, hex.Length)
                              .Where(x => x % 2 == 0)
                              .Select(x => Convert.ToByte(hex.Substring(x, 2), 16))
                              .ToArray();
        }

        private void drawBitmap(PictureBox pictureBox, int width, int height, byte[] bitmap)
        {
            if (bitmap != null)
            {
                // Rejects sizes whose packed rows need more bytes than were received, e.g. 132 ×
                // 64 needs 17 × 64 = 1088; the long product avoids int overflow.
                if (width <= 0 || height <= 0 || (long)getStride(width) * height > bitmap.Length)
                {
                    m_Logger.Error(string.Format("Display bitmap size {0}x{1} does not match {2} bytes of data", width, height, bitmap.Length));
                    return;
                }
                int i = 0;
                // Inverts every bit, so each pixel selects the other entry of the 1bpp palette.
                for (i = 0; i < bitmap.Length; i++)
                {
                    bitmap[i] = (byte)~(bitmap[i]);
                }

                // The array is pinned while the bitmap reads its memory directly; the resized copy
                // has pixels of its own, so the handle can be freed after it is made.
                System.Runtime.InteropServices.GCHandle handle = System.Runtime.InteropServices.GCHandle.Alloc(bitmap, System.Runtime.InteropServices.GCHandleType.Pinned);
                System.Drawing.Bitmap bmp = new System.Drawing.Bitmap(width, height, getStride(width), System.Drawing.Imaging.PixelFormat.Format1bppIndexed, handle.AddrOfPinnedObject());
                bmp = new Bitmap(bmp, pictureBox.Width, pictureBox.Height);
                pictureBox.Image = bmp;
                handle.Free();
                pictureBox.Refresh();
            }
            return;
        }

        /// <summary>
        /// Bytes per row at one bit per pixel, rounded up: width 132 gives (132 + 7) / 8 = 17.
        /// </summary>
        private Int32 getStride(int width)
        {
            return (width + 7) / 8;
        }
       
        /// <summary>
        /// Returns null if the lock is not obtained within millisecondsTimeout or if the driver
        /// throws; both callers answer null by closing the form.
        /// </summary>
        private Response SendAndReceive(ICollection<Driver_Adapter.Field> metadata, Instruction instruction, Int32 millisecondsTimeout)
        {
            Response response = null;

            if (mutex.WaitOne(millisecondsTimeout))
            {
                try
                {
                    response = m_driver.sendAndReceive(metadata, instruction);
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                    response = null;
                }
                finally
                {
                    mutex.ReleaseMutex();
                }
            }
            return response;
        }

        private void pictureBox_Membrane_MouseDown(object sender, MouseEventArgs e)
        {
            DoKeystroke(membraneKeys[GetKeyIndex(e.X, e.Y, pictureBox_Membrane.Width, pictureBox_Membrane.Height, MEMBRANE_KEYBOARD_COLUMNS, MEMBRANE_KEYBOARD_ROWS)], PRESSED);
        }

        private void pictureBox_Membrane_MouseUp(object sender, MouseEventArgs e)
        {
            // The point is clamped because the button may be released outside the picture, where
            // it would give an index outside the key table; e.g. X = 700 on the 600-wide picture
            // becomes 599, column 14.
            Int32 x = Math.Max(0, Math.Min(e.X, pictureBox_Membrane.Width - 1));
            Int32 y = Math.Max(0, Math.Min(e.Y, pictureBox_Membrane.Height - 1));
            DoKeystroke(membraneKeys[GetKeyIndex(x, y, pictureBox_Membrane.Width, pictureBox_Membrane.Height, MEMBRANE_KEYBOARD_COLUMNS, MEMBRANE_KEYBOARD_ROWS)], RELEASED);
        }

        private void pictureBox_Tactile_MouseDown(object sender, MouseEventArgs e)
        {
            DoKeystroke(tactileKeys[GetKeyIndex(e.X, e.Y, pictureBox_Tactile.Width, pictureBox_Tactile.Height, TACTILE_KEYBOARD_COLUMNS, TACTILE_KEYBOARD_ROWS)], PRESSED);
        }

        private void pictureBox_Tactile_MouseUp(object sender, MouseEventArgs e)
        {
            Int32 x = Math.Max(0, Math.Min(e.X, pictureBox_Tactile.Width - 1));
            Int32 y = Math.Max(0, Math.Min(e.Y, pictureBox_Tactile.Height - 1));
            DoKeystroke(tactileKeys[GetKeyIndex(x, y, pictureBox_Tactile.Width, pictureBox_Tactile.Height, TACTILE_KEYBOARD_COLUMNS, TACTILE_KEYBOARD_ROWS)], RELEASED);
        }

        /// <summary>
        /// Only a press is sent, and DoKeystroke ignores the empty key state on this path.
        /// </summary>
        private void button_Service_MouseDown(object sender, MouseEventArgs e)
        {
            DoKeystroke(SERVICE_SCANCODE, "");
        }

        /// <summary>
        /// Row-major cell index: on the 600 × 160 membrane picture each cell is 40 × 40, so (85,
        /// 50) gives column 2, row 1 and index 1 × 15 + 2 = 17.
        /// </summary>
        private Int32 GetKeyIndex(Int32 X, Int32 Y, Int32 Width, Int32 Height, Int32 Columns, Int32 Rows)
        {
            float keyWidth = (float)Width / Columns;
            float keyHeight = (float)Height / Rows;
            Int32 col = (int)(X / keyWidth);
            Int32 row = (int)(Y / keyHeight);
            return (row * Columns) + col;
        }

        /// <summary>
        /// Builds either a service-switch write with value ON or a KEYSTROKE write carrying the
        /// scan code and key state; the 2000 ms lock timeout bounds how long the UI thread waits
        /// behind a poll.
        /// </summary>
        private void DoKeystroke(int scanCode, string keyState)
        {
            ICollection<Driver_Adapter.Field> metaData = new List<Driver_Adapter.Field>();
            Driver_Adapter.Instruction instruction = new Driver_Adapter.Instruction(Table.TableActionEnum.Read);
            if (scanCode == SERVICE_SCANCODE)
            {
                metaData.Add(new Driver_Adapter.Field("TABLE_ID", "ACTION_SERVICE_SWITCH"));
                metaData.Add(new Driver_Adapter.Field("ACTION_ID", "WRITE"));
                instruction.Fields.Add(new Driver_Adapter.Field("value", "ON"));
            }
            else
            {
                metaData.Add(new Driver_Adapter.Field("TABLE_ID", "KEYSTROKE"));
                metaData.Add(new Driver_Adapter.Field("ACTION_ID", "WRITE"));
                instruction.Fields.Add(new Driver_Adapter.Field("scanCode", scanCode.ToString()));
                instruction.Fields.Add(new Driver_Adapter.Field("keyState", keyState));
          
            }

            Response response = SendAndReceive(metaData, instruction, 2000);
            if (response == null)
            {
                Close();
            }
        }
    }
}
