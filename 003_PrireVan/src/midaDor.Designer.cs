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
            this.Innpanel = new System.Windows.Forms.Panel();
            this.labelImagetext = new System.Windows.Forms.Label();
            this.chBox = new System.Windows.Forms.CheckBox();
            this.panelin = new System.Windows.Forms.Panel();
            this.picBox = new System.Windows.Forms.PictureBox();
            this.tableLayoutPanel1.SuspendLayout();
            this.Innpanel.SuspendLayout();
            this.panelin.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picBox)).BeginInit();
            this.SuspendLayout();
            // 
            // tableLayoutPanel1
            // 
            this.tableLayoutPanel1.ColumnCount = 1;
            this.tableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.tableLayoutPanel1.Controls.Add(this.Innpanel, 0, 1);
            this.tableLayoutPanel1.Controls.Add(this.panelin, 0, 0);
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
            // Innpanel
            // 
            this.Innpanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
            this.Innpanel.Controls.Add(this.labelImagetext);
            this.Innpanel.Controls.Add(this.chBox);
            this.Innpanel.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Innpanel.Location = new System.Drawing.Point(0, 144);
            this.Innpanel.Margin = new System.Windows.Forms.Padding(0);
            this.Innpanel.Name = "Innpanel";
            this.Innpanel.Size = new System.Drawing.Size(146, 22);
            this.Innpanel.TabIndex = 1;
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
            // panelin
            // 
            this.panelin.BackColor = System.Drawing.Color.Silver;
            this.panelin.Controls.Add(this.picBox);
            this.panelin.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panelin.Location = new System.Drawing.Point(0, 0);
            this.panelin.Margin = new System.Windows.Forms.Padding(0);
            this.panelin.Name = "panelin";
            this.panelin.Size = new System.Drawing.Size(146, 144);
            this.panelin.TabIndex = 0;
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
            this.Innpanel.ResumeLayout(false);
            this.Innpanel.PerformLayout();
            this.panelin.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.picBox)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.TableLayoutPanel tableLayoutPanel1;
        private System.Windows.Forms.Panel Innpanel;
        private System.Windows.Forms.CheckBox chBox;
        private System.Windows.Forms.Panel panelin;
        private System.Windows.Forms.PictureBox picBox;
        private System.Windows.Forms.Label labelImagetext;

    }
}
