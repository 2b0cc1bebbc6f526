/*
 * Builds one window holding a scrolling, wrapping panel of tiles, adds one tile per command-line
 * path, then starts the message loop. Each tile is captioned and added to the panel before its
 * image is loaded, so a file that cannot be read still leaves a captioned, empty tile. Its three
 * events print the caption to standard output, and the check event also prints the checked state.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace PrireVan.Example
{
    /// <summary>
    /// Shows one midaDor tile per image file named on the command line, captioned with the file's
    /// name, and writes each event that a tile raises to standard output.
    /// </summary>
    static class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            Form window = new Form { Text = "midaDor", Width = 640, Height = 280 };
            FlowLayoutPanel tiles = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true };
            window.Controls.Add(tiles);
            // With no arguments the usage line is printed, but the empty window still opens.
            if (args.Length == 0)
                Console.WriteLine("No image file named: PrireVan.Example.exe IMAGE...");

            foreach (string file in args)
            {
                midaDor tile = new midaDor();
                tile.ImageText = Path.GetFileName(file);
                tiles.Controls.Add(tile);
                try
                {
                    // Image.FromFile throws for a missing file or an unsupported format; the catch
                    // reports it and the loop moves on to the next path.
                    tile.ViewImage = Image.FromFile(file);
                }
                catch (Exception ex)
                {
                    Console.WriteLine("Cannot show " + file + ": " + ex.Message);
                }
                // The handlers cast the sender to midaDor, which works because the tile, not its
                // inner picture box or check box, is raised as the sender.
                tile.ImageSingleClick += (sender, e) => Console.WriteLine("ImageSingleClick " + ((midaDor)sender).ImageText);
                tile.ImageDoubleClick += (sender, e) => Console.WriteLine("ImageDoubleClick " + ((midaDor)sender).ImageText);
                tile.CheckClick += (sender, e) => Console.WriteLine("CheckClick " + ((midaDor)sender).ImageText + " " + ((midaDor)sender).Checked);
            }
            // Blocks until the window is closed.
            Application.Run(window);
        }
    }
}
