using System;
using System.Drawing;
using System.Windows.Forms;
namespace PrireVan
{
    public partial class midaDor : UserControl
    {
        #region Public Events
        public event EventHandler CloseClick;
        public event EventHandler CheckClick;
        public event EventHandler ImageSingleClick;
        public event EventHandler ImageDoubleClick;
        #endregion

        #region Private Declared Variables
        private bool fillPanel = false;
        #endregion

        #region Constructor

        public midaDor()
        {
            InitializeComponent();
        }
        #endregion

        #region Public Properties

        /// <summary>
        /// Sets/Gets the Text associated with the image. This is visible in the ImageText part of 
        /// the control.
        /// </summary>
        public string ImageText
        {
            get
            {
                // The getter reads the checkbox text, and the setter writes the same text to both
                // the checkbox and the label.
                return chBox.Text;
            }
            set
            {
                chBox.Text = value;
                labelImagetext.Text = value; 
            }
        }

        /// <summary>
        /// Sets/Gets the color of the text associated with the image.
        /// </summary>
        public Color TextColor
        {
            get 
            {
                return chBox.ForeColor;
            }
            set
            {
                // Only the checkbox is recoloured, and any check change overwrites this colour.
                chBox.ForeColor = value;
            }
        }
        /// <summary>
        /// Hide or display the checkbox associated with the image
        /// </summary>
        public bool HideCheckBox 
        {
            set 
            {
                // True shows the checkbox and false hides it.
                chBox.Visible = value;
            }
        }

        /// <summary>
        /// Hides or display label used to display the Image Text.
        /// </summary>
        public bool HideImageLabe
        {
            set
            {
                // True shows the label and false hides it.
                labelImagetext.Visible = value;
            }
        }

        /// <summary>
        /// Sets or Gets the checked state of the checkbox associated with the image.
        /// </summary>
        public Boolean Checked 
        {
            get
            {
                return chBox.Checked;
            }
            set
            {
                // Setting this from code raises CheckedChanged, which updates the highlight, but
                // not Click, so CheckClick is not raised.
                chBox.Checked = value;
            }
        }

        /// <summary>
        /// Sets or gets the image displayed in the control.
        /// </summary>
        public System.Drawing.Image ViewImage 
        {
            get
            {
                return picBox.Image;
            }
            set
            {
                // A null image skips all sizing, so the picture box keeps its previous size and
                // position.
                picBox.Image = value;               
                // Docking is cleared so the size and location set below take effect.
                picBox.Dock = DockStyle.None;
                if (value != null && !fillPanel)
                {
                    // An image 1 pixel or less in either dimension keeps the picture box's current
                    // size but is still centred below.
                    if (picBox.Image.Height > 1 && picBox.Image.Width > 1)
                    {
                        float diff;

                        // The fit uses panelImage's size at the moment of assignment, so resizing the
                        // tile later does not refit the picture. For the 146x144 panel and a
                        // 200x100 image, the ratio is 0.5, the height is 146*0.5 = 73, and the box
                        // becomes 146x73.
                        if (picBox.Image.Height <= picBox.Image.Width)
                        {
                            // horizontal or square image
                            // set the adjustment based on the width
                            diff = (float)picBox.Image.Height / picBox.Image.Width;
                            diff = panelImage.Width * diff;

                            // The comparison uses the truncated height, the same value that is
                            // assigned.
                            if (panelImage.Height >= (int)diff)
                            {
                                // set the width of the image control to the width of the panel  
                                picBox.Height = (int)diff;
                                picBox.Width = panelImage.Width;
                            }
                            else
                            {
                                // set the height of the image control to the height of the panel
                                picBox.Height = panelImage.Height;
                                diff = (float)picBox.Image.Width / picBox.Image.Height;
                                diff = diff * panelImage.Height;
                                picBox.Width = (int)diff;
                            }
                            
                        }
                        // This is exclusive with the branch above, so exactly one of the two runs.
                        // For a 100x300 image in the 146x144 panel, the width is 144/3 = 48,
                        // giving a 48x144 box.
                        if (picBox.Image.Height > picBox.Image.Width)
                        {
                            // vertical image
                            //calculate based on the height
                            diff = (float)picBox.Image.Width / picBox.Image.Height;
                            diff = panelImage.Height * diff;

                            if (panelImage.Width >= (int)diff)
                            {
                                // vertical image will fit horizontally
                                picBox.Width = (int)diff;
                                picBox.Height = panelImage.Height;
                            }
                            else
                            {
                                // vertical image will not fit horizontal, calculate the width
                                picBox.Width = panelImage.Width;                               
                                diff = (float)picBox.Image.Height / picBox.Image.Width;
                                diff = panelImage.Width * diff;
                                picBox.Height = (int)diff;
                            }
                        }
                    }
                    
                    // Integer division rounds each half down. For 146x73, the top is 72 - 36 = 36.
                    // A box as large as the panel is pinned to 0.
                    if (panelImage.Height - picBox.Height > 0)
                    {
                        picBox.Top = panelImage.Height/2 - picBox.Height /2 ;
                    }
                    else
                        picBox.Top = 0;
                    if (panelImage.Width - picBox.Width > 0)
                    {
                        picBox.Left = panelImage.Width / 2 - picBox.Width / 2;
                    }
                    else
                        picBox.Left = 0;
                }
                else if (value != null && fillPanel)
                {
                    // The box fills the panel, and StretchImage then ignores the image's
                    // proportions.
                    picBox.Left = 0;
                    picBox.Top = 0;
                    picBox.Height = panelImage.Height;
                    picBox.Width = panelImage.Width;
                }

            }
        }

     
        #endregion

        #region ControlEvents
         
        // indicates a single click on the picturebox part of the control
        private void picBox_Click(object sender, EventArgs e)
        {
            // The sender is the tile rather than the inner picture box.
            if (ImageSingleClick != null)
            {
                ImageSingleClick(this, e);
            }
        }

        // indicates a double click on the picturebox part of the control
        private void picBox_DoubleClick(object sender, EventArgs e)
        {
            if (ImageDoubleClick != null)
            {
                ImageDoubleClick(this, e);
            }
        }


        // indicates a single click on the checkbox of the control.
        private void chBox_Click(object sender, EventArgs e)
        {
            if (CheckClick != null)
            {
                CheckClick(this, e);
            }
        }

        /// <summary>
        /// Sets two colors for the background of the control when the checkbox is checked.
        /// </summary>
        private void chBox_CheckedChanged(object sender, EventArgs e)
        {
            if (chBox.Checked)
            {
                // active control color
                this.BackColor = Color.GreenYellow;
                chBox.ForeColor = Color.GreenYellow;
            }
            else
            {
                // non Active control color
                this.BackColor = Color.White;
                chBox.ForeColor = Color.White;
            }
        }
        #endregion

      

    }
}
