/*
 * Checks that a ribbon label paints its tab in its base colours, and that a sub-header ribbon
 * button works as a form's accept button and widens to fit a longer caption.
 */
using System.Drawing;
using System.Windows.Forms;
using DormeTo.Utilities.Controls.Ribbon;
using Xunit;

public class RibbonTests
{
    [Fact]
    public void RibbonLabel_PaintsItsTabInTheBaseColours()
    {
        using (var label = new RibbonLabel { BaseColor = Color.Red, BaseHighlightColor = Color.Red, Size = new Size(60, 20) })
        using (var bitmap = new Bitmap(60, 20))
        {
            label.DrawToBitmap(bitmap, new Rectangle(0, 0, 60, 20));
            // Both base colours are red, so the centre pixel (30, 10) of the 60x20 bitmap must be
            // red whichever of the two the tab is painted with.
            Assert.Equal(Color.Red.ToArgb(), bitmap.GetPixel(30, 10).ToArgb());
        }
    }

    [Fact]
    public void SubHeaderRibbonButton_AsAcceptButton_ClicksAndFitsItsText()
    {
        using (var form = new Form())
        {
            var button = new SubHeaderRibbonButton { MinimumSize = new Size(80, 24), Text = "NEXT >" };
            form.Controls.Add(button);
            form.AcceptButton = button;
            int clicks = 0;
            button.Click += delegate { clicks++; };
            form.Show();
            form.AcceptButton.PerformClick();
            Assert.Equal(1, clicks);
            // The short caption fits within the 80-pixel minimum, so the width stays at 80 until
            // the longer caption is set.
            Assert.Equal(80, button.Width);
            button.Text = "A MUCH LONGER CAPTION THAN BEFORE";
            Assert.True(button.Width > 80);
        }
    }
}
