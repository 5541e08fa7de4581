namespace RegistrationCommn
{
    partial class frmRemainingTime
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.LinkLabel lnkOk;
        private System.Windows.Forms.Label lblMunutes;
        private System.Windows.Forms.Label lblSoftwareName;
        internal System.Windows.Forms.Timer timer1;
        internal System.Windows.Forms.Timer timer2;
        internal System.Windows.Forms.Timer timer3;
        internal System.Windows.Forms.NotifyIcon notifyIcon1;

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

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.lnkOk = new System.Windows.Forms.LinkLabel();
            this.lblMunutes = new System.Windows.Forms.Label();
            this.lblSoftwareName = new System.Windows.Forms.Label();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.timer2 = new System.Windows.Forms.Timer(this.components);
            this.timer3 = new System.Windows.Forms.Timer(this.components);
            this.notifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.SuspendLayout();
            // 
            // lnkOk
            // 
            this.lnkOk.BackColor = System.Drawing.Color.Transparent;
            this.lnkOk.Cursor = System.Windows.Forms.Cursors.Hand;
            this.lnkOk.Location = new System.Drawing.Point(163, 160);
            this.lnkOk.Name = "lnkOk";
            this.lnkOk.Size = new System.Drawing.Size(76, 43);
            this.lnkOk.TabIndex = 0;
            this.lnkOk.Click += new System.EventHandler(this.lnkOk_Click);
            // 
            // lblMunutes
            // 
            this.lblMunutes.AutoSize = true;
            this.lblMunutes.BackColor = System.Drawing.Color.Transparent;
            this.lblMunutes.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblMunutes.Location = new System.Drawing.Point(253, 77);
            this.lblMunutes.Name = "lblMunutes";
            this.lblMunutes.Size = new System.Drawing.Size(18, 19);
            this.lblMunutes.TabIndex = 1;
            this.lblMunutes.Text = "0";
            // 
            // lblSoftwareName
            // 
            this.lblSoftwareName.AutoSize = true;
            this.lblSoftwareName.BackColor = System.Drawing.Color.Transparent;
            this.lblSoftwareName.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblSoftwareName.Location = new System.Drawing.Point(134, 32);
            this.lblSoftwareName.Name = "lblSoftwareName";
            this.lblSoftwareName.Size = new System.Drawing.Size(135, 19);
            this.lblSoftwareName.TabIndex = 2;
            this.lblSoftwareName.Text = "[Software Name]";
            // 
            // timer1
            // 
            this.timer1.Interval = 10;
            this.timer1.Tick += new System.EventHandler(this.Timer1_Tick);
            // 
            // timer2
            // 
            this.timer2.Interval = 10;
            this.timer2.Tick += new System.EventHandler(this.Timer2_Tick);
            // 
            // timer3
            // 
            this.timer3.Interval = 10000;
            this.timer3.Tick += new System.EventHandler(this.Timer3_Tick);
            // 
            // notifyIcon1
            // 
            this.notifyIcon1.Text = "notifyIcon1";
            this.notifyIcon1.Visible = true;
            // 
            // frmRemainingTime
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackgroundImage = global::RegistrationCommn.Properties.Resources.RemainingHours;
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.ClientSize = new System.Drawing.Size(402, 278);
            this.Controls.Add(this.lblSoftwareName);
            this.Controls.Add(this.lblMunutes);
            this.Controls.Add(this.lnkOk);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "frmRemainingTime";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.Text = "frmRemainingTime";
            this.Load += new System.EventHandler(this.frmRemainingTime_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
