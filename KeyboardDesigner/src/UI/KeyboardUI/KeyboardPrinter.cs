/*
 * Prints a keyboard layout scaled so its width matches a requested size in millimetres.
 * StartPrintingKeyboard creates a printer object and gives its PrintDocument to a print dialog and
 * a page setup dialog. It then picks the page orientation and prints. GetPrintDocument must run
 * first so the page handler has a keyboard and a width. BeginPrint resets the tile indexes and
 * asks for 300 dpi. Each PrintPage call either centers a keyboard that fits on the page or tiles
 * it left to right, then top to bottom, and restores the keyboard's zoom afterwards.
 */
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Renderer;

namespace KeyboardDesigner.UI.KeyboardUI
{
    internal class KeyboardPrinter : KeyboardRenderer, IDisposable
    {
        public static bool DrawOutline => _drawOutline;

        const bool _drawOutline = true;
        /// <summary>
        /// Inches per millimetre; times printer dpi gives a pixel width, e.g. 254 mm × 0.03937 ≈ 10
        /// in, which is 3000 pixels at 300 dpi.
        /// </summary>
        const float mmToInchMultiplier = 0.03937f;
        float printWidth;
        private KeyboardDocument keyboardToPrint = null;
        private readonly PrintDocument pd = null;
        /// <summary>
        /// Column and row of the next tile; they persist across PrintPage calls within one job.
        /// </summary>
        private int currentHPageIndex = 0;
        private int currentVPageIndex = 0;


        public float PrintWidth => printWidth;

        public KeyboardPrinter()
        {
            pd = new PrintDocument();
            pd.BeginPrint += new PrintEventHandler(pd_BeginPrint);
            pd.PrintPage += new PrintPageEventHandler(pd_PrintPage);

        }

        void pd_BeginPrint(object sender, PrintEventArgs e)
        {
            bool resolutionSet = false;
            // Reset so every print job starts at the top-left tile.
            currentHPageIndex = 0;
            currentVPageIndex = 0;

            //set resolution to 300dpi
            foreach (PrinterResolution res in pd.PrinterSettings.PrinterResolutions)
            {
                if (res.X == 300 && res.Y == 300)
                {
                    pd.DefaultPageSettings.PrinterResolution = res;
                    resolutionSet = true;
                    break;
                }
            }

            //if requested resolution is not supported, set it manually
            if (!resolutionSet)
            {
                // Fallback writes 300 straight into the existing resolution object.
                pd.DefaultPageSettings.PrinterResolution.X = 300;
                pd.DefaultPageSettings.PrinterResolution.Y = 300;
            }
        }

        public static void StartPrintingKeyboard(KeyboardDocument keyboard)
        {
            try
            {
                PrintDialog _printOutDialog = new PrintDialog();
                PageSetupDialog _pageDialog = new PageSetupDialog();
                KeyboardPrinter printerObj = new KeyboardPrinter();
                // The width is stored here, before DecideLandscape reads PrintWidth.
                PrintDocument printDocument = printerObj.GetPrintDocument(keyboard, KeyboardManager.GetPrintWidth(keyboard).Width);

                _printOutDialog.Document = printDocument;
                _pageDialog.Document = printDocument;
                DecideLandscape(_pageDialog, printerObj);
                if (_printOutDialog.ShowDialog() == DialogResult.OK)
                {
                    keyboard.PreventZoomChange = true;
                    // Recomputed against the paper size as it stands after the print dialog
                    // closes.
                    DecideLandscape(_pageDialog, printerObj);
                    printDocument.Print();
                    keyboard.PreventZoomChange = false;
                }
                // Disposal runs whether or not the user confirmed the dialog.
                printerObj.Dispose();
            }
            catch (System.Drawing.Printing.InvalidPrinterException)
            {
                KDLogger.RaiseError("NO PRINTER IS INSTALLED");
            }
        }
        static void DecideLandscape(PageSetupDialog _pageDialog, KeyboardPrinter printerObj)
        {
            _pageDialog.PageSettings.Landscape = false;

            // PaperSize.Width is in hundredths of an inch, so the converted width is scaled by
            // 100, with 50 units of allowance. For example, 300 mm gives about 1181, which exceeds
            // 827 - 50, so the page is turned to landscape.
            if (_pageDialog.PageSettings.PaperSize.Width - 50 < Geometry.MMToInches(printerObj.PrintWidth) * 100)
            {
                _pageDialog.PageSettings.Landscape = true;
            }
        }

        public PrintDocument GetPrintDocument(KeyboardDocument kb, float milimeter)
        {
            printWidth = milimeter;
            keyboardToPrint = kb;
            return pd;
        }

        void pd_PrintPage(object sender, PrintPageEventArgs e)
        {
            // No keyboard was supplied through GetPrintDocument, so the job is cancelled.
            if (keyboardToPrint == null)
            {
                e.Cancel = true;
                return;
            }

            e.HasMorePages = false;
            // Document units are 1/300 inch, which matches the 300 dpi pixel sizes used below.
            e.Graphics.PageUnit = GraphicsUnit.Document;
            e.Graphics.Clear(Color.White);

            float oldZoom = keyboardToPrint.CurrentZoom;
            // Zoom is set so the drawn width equals printWidth millimetres at the printer's X dpi.
            keyboardToPrint.CurrentZoom = KeyboardManager.GetFitZoomWidthValue(keyboardToPrint, (int)(printWidth * mmToInchMultiplier * e.PageSettings.PrinterResolution.X));
            Size keyboardSize = KeyboardManager.GetKeyboardZoomedSize(keyboardToPrint);

            // Bounds are in hundredths of an inch: divide by 100 for inches, then multiply by dpi
            // for pixels.
            float pageWidth = e.PageSettings.Bounds.Width / 100f;
            int pageWidthInPixels = (int)(pageWidth * e.PageSettings.PrinterResolution.X);
            float pageHeight = e.PageSettings.Bounds.Height / 100f;
            int pageHeightInPixels = (int)(pageHeight * e.PageSettings.PrinterResolution.Y);

            float offsetX = 0;
            float offsetY = 0;

            // Key selection is saved before drawing and restored once the page is done.
            keyboardToPrint.SaveKeySelection();
            // The keyboard must be strictly smaller on both axes to be centered on a single page.
            if(keyboardSize.Width < pageWidthInPixels && keyboardSize.Height < pageHeightInPixels )
            {
                offsetX = (pageWidthInPixels - keyboardSize.Width) / 2f;
                offsetY = (pageHeightInPixels - keyboardSize.Height) / 2f;
                DrawKeyboard(e.Graphics, keyboardToPrint, keyboardToPrint.CurrentZoom, offsetX, offsetY, DrawOutline, false);
            }
            else
            {
                RectangleF printableArea = e.PageSettings.PrintableArea;
                Rectangle marginBounds = e.MarginBounds;
                // Margin bounds are used when the origin is at the margins; otherwise the
                // printable area is used, with its sides swapped in landscape.
                int Width = (int)Math.Floor((double)(pd.OriginAtMargins ? marginBounds.Width : e.PageSettings.Landscape ? printableArea.Height : printableArea.Width));
                int Height = (int)Math.Floor((double)(pd.OriginAtMargins ? marginBounds.Height : e.PageSettings.Landscape ? printableArea.Width : printableArea.Height));

                float pageWidthInPixel = (float)Width / 100 * e.PageSettings.PrinterResolution.X;
                float pageHeightInPixel = (float)Height / 100 * e.PageSettings.PrinterResolution.Y;

                // The keyboard is drawn shifted by minus this offset, so the current tile's part
                // lands at the page origin.
                offsetX = currentHPageIndex * pageWidthInPixel;
                offsetY = currentVPageIndex * pageHeightInPixel;

                e.Graphics.DrawRectangle(Pens.Red, 0, 0, pageWidthInPixel-1, pageHeightInPixel-1);
                KeyboardRenderer.DrawKeyboard(e.Graphics, keyboardToPrint, keyboardToPrint.CurrentZoom, -offsetX, -offsetY, DrawOutline, false);

                // For example, a keyboard 5000 wide with tiles 2400 wide gives columns at 0 and
                // 2400. At 4800, 4800 + 2400 ≥ 5000, so printing wraps to the next row, which is
                // printed only if rows remain.
                if (offsetX + pageWidthInPixel < keyboardSize.Width)
                {
                    currentHPageIndex++;
                    e.HasMorePages = true; 
                }
                else
                {
                    currentHPageIndex = 0;                    
                    currentVPageIndex++;
                    if (offsetY + pageHeightInPixel < keyboardSize.Height)
                    {
                        e.HasMorePages = true;
                    }
                }                

                
            }

            keyboardToPrint.LoadKeySelection();
            // The on-screen zoom is restored after each page.
            keyboardToPrint.CurrentZoom = oldZoom;
        }

        /// <summary>
        /// Drops the keyboard reference and disposes the PrintDocument.
        /// </summary>
        public void Dispose()
        {
            keyboardToPrint = null;
            pd.Dispose();
            GC.SuppressFinalize(this);
        }
    }

}
