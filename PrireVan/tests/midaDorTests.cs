/*
 * Checks the tile's public surface through its private designer-built parts, which are read by
 * field name with reflection. The tests cover image fitting, captions, visibility flags, checked
 * colours, and event forwarding. Click events are raised by invoking the controls' protected On
 * methods, so no mouse input or message pump is needed. Only the visibility test shows a form,
 * because a child's Visible reads false until its parent chain is shown.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace PrireVan.Tests
{
    /// <summary>
    /// Drives the tile as its designer file builds it; the inner controls are read by their
    /// designer names. Needs a display (xvfb-run).
    /// </summary>
    public class midaDorTests
    {
        /// <summary>
        /// xUnit makes a new class instance for each test, so every test starts with a fresh tile.
        /// </summary>
        private readonly midaDor tile = new midaDor();

        /// <summary>
        /// Reads a non-public instance field of the tile by its designer name. A misspelt name
        /// makes GetField return null, and the test then fails with a NullReferenceException.
        /// </summary>
        private T Part<T>(string name)
        {
            return (T)typeof(midaDor).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(tile);
        }

        private static void Raise(Control control, string method)
        {
            // Calls a protected method such as OnClick with EventArgs.Empty, which raises the
            // control's matching event directly.
            typeof(Control).GetMethod(method, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(control, new object[] { EventArgs.Empty });
        }

        [Fact]
        public void ViewImageFitsAndCentresThePicture()
        {
            Panel panel = Part<Panel>("panelImage");
            PictureBox box = Part<PictureBox>("picBox");
            int width = panel.Width, height = panel.Height;
            Assert.True(width > height);

            // A wide image fills the width and is centred vertically.
            tile.ViewImage = new Bitmap(200, 100);
            // For a 160 by 120 panel, a 200 by 100 image gives a box 160 wide and 80 high at y =
            // 60 - 40 = 20.
            Assert.Equal(new Rectangle(0, height / 2 - width / 4, width, width / 2), box.Bounds);

            // A tall image fills the height and is centred horizontally.
            tile.ViewImage = new Bitmap(100, 200);
            // For the same panel, a 100 by 200 image gives a box 60 wide and 120 high at x = 80 -
            // 30 = 50.
            Assert.Equal(new Rectangle(width / 2 - height / 4, 0, height / 2, height), box.Bounds);

            // A square image would overflow the panel's height at full width, so fills the height.
            tile.ViewImage = new Bitmap(50, 50);
            // At full width the box would be 160 high, which exceeds 120, so it is 120 by 120 at x
            // = 80 - 60 = 20.
            Assert.Equal(new Rectangle(width / 2 - height / 2, 0, height, height), box.Bounds);

            // Null clears the picture and leaves the box where it was.
            tile.ViewImage = null;
            Assert.Null(box.Image);
            Assert.Equal(new Rectangle(width / 2 - height / 2, 0, height, height), box.Bounds);

            // An image of one pixel in a side keeps the box's size and is centred.
            box.Size = new Size(40, 30);
            tile.ViewImage = new Bitmap(1, 50);
            // The box keeps the 40 by 30 size set just before and is centred at panel midpoint
            // minus half that size.
            Assert.Equal(new Rectangle(width / 2 - 20, height / 2 - 15, 40, 30), box.Bounds);
        }

        [Fact]
        public void ImageTextCaptionsCheckBoxAndLabel()
        {
            tile.ImageText = "holiday.jpg";
            tile.TextColor = Color.Red;
            Assert.Equal("holiday.jpg", tile.ImageText);
            Assert.Equal("holiday.jpg", Part<CheckBox>("chBox").Text);
            Assert.Equal("holiday.jpg", Part<Label>("labelImagetext").Text);
            // TextColor is expected to set the check box's ForeColor.
            Assert.Equal(Color.Red, Part<CheckBox>("chBox").ForeColor);
        }

        [Fact]
        public void HideCheckBoxAndHideImageLabeShowOnTrue()
        {
            // The form is shown so that the Visible checks reflect the tile's settings rather than
            // an unshown parent.
            using (Form form = new Form())
            {
                form.Controls.Add(tile);
                form.Show();
                // The test expects false to hide the check box and label, and true to show them.
                tile.HideCheckBox = false;
                tile.HideImageLabe = false;
                Assert.False(Part<CheckBox>("chBox").Visible);
                Assert.False(Part<Label>("labelImagetext").Visible);
                tile.HideCheckBox = true;
                tile.HideImageLabe = true;
                Assert.True(Part<CheckBox>("chBox").Visible);
                Assert.True(Part<Label>("labelImagetext").Visible);
            }
        }

        [Fact]
        public void CheckedTileTurnsGreenYellowAndBackToWhite()
        {
            CheckBox check = Part<CheckBox>("chBox");
            tile.Checked = true;
            Assert.True(check.Checked);
            // Checking is expected to recolour both the tile's background and the check box's
            // text. Unchecking resets both to White rather than to the colours they had before.
            Assert.Equal(Color.GreenYellow, tile.BackColor);
            Assert.Equal(Color.GreenYellow, check.ForeColor);
            tile.Checked = false;
            Assert.Equal(Color.White, tile.BackColor);
            Assert.Equal(Color.White, check.ForeColor);
        }

        [Fact]
        public void ClicksRaiseTheTilesEventsWithTheTileAsSender()
        {
            List<string> raised = new List<string>();
            tile.ImageSingleClick += (sender, e) => raised.Add("ImageSingleClick " + (sender == tile));
            tile.ImageDoubleClick += (sender, e) => raised.Add("ImageDoubleClick " + (sender == tile));
            tile.CheckClick += (sender, e) => raised.Add("CheckClick " + (sender == tile));

            Raise(Part<PictureBox>("picBox"), "OnClick");
            Raise(Part<PictureBox>("picBox"), "OnDoubleClick");
            Raise(Part<CheckBox>("chBox"), "OnClick");
            // The events arrive in the order they were raised, and each carries the tile as
            // sender.
            Assert.Equal(new[] { "ImageSingleClick True", "ImageDoubleClick True", "CheckClick True" }, raised);
        }
    }
}
