namespace updater
{
    partial class frmmain
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmmain));
            this.pbar = new System.Windows.Forms.ProgressBar();
            this.thelabel = new System.Windows.Forms.Label();
            this.labprogress = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // pbar
            // 
            this.pbar.Location = new System.Drawing.Point(12, 54);
            this.pbar.Name = "pbar";
            this.pbar.Size = new System.Drawing.Size(455, 26);
            this.pbar.TabIndex = 0;
            this.pbar.Click += new System.EventHandler(this.pbar_Click);
            // 
            // thelabel
            // 
            this.thelabel.AutoSize = true;
            this.thelabel.Location = new System.Drawing.Point(13, 23);
            this.thelabel.Name = "thelabel";
            this.thelabel.Size = new System.Drawing.Size(62, 12);
            this.thelabel.TabIndex = 1;
            this.thelabel.Text = "Loading...";
            // 
            // labprogress
            // 
            this.labprogress.Location = new System.Drawing.Point(247, 85);
            this.labprogress.Name = "labprogress";
            this.labprogress.Size = new System.Drawing.Size(220, 23);
            this.labprogress.TabIndex = 2;
            this.labprogress.Text = "0000/0000";
            this.labprogress.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // frmmain
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.ClientSize = new System.Drawing.Size(479, 117);
            this.Controls.Add(this.labprogress);
            this.Controls.Add(this.thelabel);
            this.Controls.Add(this.pbar);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "frmmain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Updater";
            this.TopMost = true;
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.ProgressBar pbar;
        private System.Windows.Forms.Label thelabel;
        private System.Windows.Forms.Label labprogress;
    }
}
