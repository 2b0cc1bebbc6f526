namespace PrireVan
{
    partial class midaDor
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.tableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            this.panelCaption = new System.Windows.Forms.Panel();
            this.labelImagetext = new System.Windows.Forms.Label();
            this.chBox = new System.Windows.Forms.CheckBox();
            this.panelImage = new System.Windows.Forms.Panel();
            this.picBox = new System.Windows.Forms.PictureBox();
            this.tableLayoutPanel1.SuspendLayout();
            this.panelCaption.SuspendLayout();
            this.panelImage.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picBox)).BeginInit();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.panelCaption, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.panelImage, 0, 0);
            this.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tableLayoutPanel1.Location = new System.Drawing.Point(1, 1);
            this.tableLayoutPanel1.Margin = new System.Windows.Forms.Padding(0);
            this.tableLayoutPanel1.Name = "tableLayoutPanel1";
            this.tableLayoutPanel1.RowCount = 2;
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22F));
            this.tableLayoutPanel1.Size = new System.Drawing.Size(146, 166);
            this.tableLayoutPanel1.TabIndex = 1;
            // 
            // panelCaption
            // 
            this.panelCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
            this.panelCaption.Controls.Add(this.labelImagetext);
            this.panelCaption.Controls.Add(this.chBox);
            this.panelCaption.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelCaption.Location = new System.Drawing.Point(0, 144);
            this.panelCaption.Margin = new System.Windows.Forms.Padding(0);
            this.panelCaption.Name = "panelCaption";
            this.panelCaption.Size = new System.Drawing.Size(146, 22);
            this.panelCaption.TabIndex = 1;
            // 
            // labelImagetext
            // 
            this.labelImagetext.Dock = System.Windows.Forms.DockStyle.Fill;
            this.labelImagetext.ForeColor = System.Drawing.Color.White;
            this.labelImagetext.Location = new System.Drawing.Point(76, 0);
            this.labelImagetext.Name = "labelImagetext";
            this.labelImagetext.Size = new System.Drawing.Size(70, 22);
            this.labelImagetext.TabIndex = 1;
            this.labelImagetext.Text = "Image Text";
            this.labelImagetext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // chBox
            // 
            this.chBox.AutoSize = true;
            this.chBox.Dock = System.Windows.Forms.DockStyle.Left;
            this.chBox.ForeColor = System.Drawing.Color.White;
            this.chBox.Location = new System.Drawing.Point(0, 0);
            this.chBox.Name = "chBox";
            this.chBox.Size = new System.Drawing.Size(76, 22);
            this.chBox.TabIndex = 0;
            this.chBox.Text = "ImageText";
            this.chBox.UseVisualStyleBackColor = true;
            this.chBox.CheckedChanged += new System.EventHandler(this.chBox_CheckedChanged);
            this.chBox.Click += new System.EventHandler(this.chBox_Click);
            // 
            // panelImage
            // 
            this.panelImage.BackColor = System.Drawing.Color.Silver;
            this.panelImage.Controls.Add(this.picBox);
            this.panelImage.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelImage.Location = new System.Drawing.Point(0, 0);
            this.panelImage.Margin = new System.Windows.Forms.Padding(0);
            this.panelImage.Name = "panelImage";
            this.panelImage.Size = new System.Drawing.Size(146, 144);
            this.panelImage.TabIndex = 0;
            // 
            // picBox
            // 
            this.picBox.BackColor = System.Drawing.Color.White;
            this.picBox.Location = new System.Drawing.Point(0, 0);
            this.picBox.Margin = new System.Windows.Forms.Padding(0);
            this.picBox.Name = "picBox";
            this.picBox.Size = new System.Drawing.Size(10, 10);
            this.picBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.picBox.TabIndex = 0;
            this.picBox.TabStop = false;
            this.picBox.Click += new System.EventHandler(this.picBox_Click);
            this.picBox.DoubleClick += new System.EventHandler(this.picBox_DoubleClick);
            // 
            // midaDor
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.White;
            this.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.Controls.Add(this.tableLayoutPanel1);
            this.ForeColor = System.Drawing.Color.Black;
            this.Name = "midaDor";
            this.Padding = new System.Windows.Forms.Padding(1);
            this.Size = new System.Drawing.Size(148, 168);
            this.tableLayoutPanel1.ResumeLayout(false);
            this.panelCaption.ResumeLayout(false);
            this.panelCaption.PerformLayout();
            this.panelImage.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.picBox)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private System.Windows.Forms.Panel panelCaption;
        private System.Windows.Forms.CheckBox chBox;
        private System.Windows.Forms.Panel panelImage;
        private System.Windows.Forms.PictureBox picBox;
        private System.Windows.Forms.Label labelImagetext;

    }
}
