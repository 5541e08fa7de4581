/*
 * Shows a borderless, topmost popup that rises from the bottom-right corner of the screen's
 * working area, shows a time string and a software name, then sinks back down. SetDefault starts
 * timer1, which lifts the form 38 pixels per tick until it is fully in view and then starts
 * timer3. After ten seconds, or when the link is clicked, timer3 starts timer2, which lowers the
 * form until it is out of the working area. X and Y are set once on load and anchor every move.
 */
using System;
using System.Drawing;
using System.Windows.Forms;


namespace RegistrationCommn
{
    public partial class frmRemainingTime : Form
    {
        private int X, Y;            

        public frmRemainingTime()
        {
            InitializeComponent();
        }

       
        private void frmRemainingTime_Load(object sender, EventArgs e)
        {
            //assign location for once only..
            //working area is taking into account
            X = Screen.GetWorkingArea(this).Width;
            Y = Screen.GetWorkingArea(this).Height+30;
            // The form starts with its top 200 pixels above Y.
            this.Location = new Point(X - this.Width, Y - 200);         
        }

        public void SetDefault(string strTime, string SoftwareName)
        {
            this.TopMost = true;
            this.lblMunutes.Text = strTime;
            this.lblSoftwareName.Text = SoftwareName;
            timer1.Start();
            timer1.Enabled = true;
        }       

        private void lnkOk_Click(object sender, EventArgs e)
        {
            // Calling the tick handler directly starts the descent at once, and disabling timer3
            // keeps it from firing again.
            Timer3_Tick(null,null);
            timer3.Enabled = false;
        }

        //this is the normal timer, will be called every milliseconds.
        private void Timer1_Tick(object sender, EventArgs e)
        {
            int bottomY = Location.Y;

            // The form rises until its top is at or above Y minus its height, so its bottom sits
            // about 30 pixels below the working area. The last step can overshoot by up to 37
            // pixels.
            if (bottomY > Y - this.Height)
            {
                Location = new Point(X - this.Width, bottomY - 38);
            }
            else
            {
                timer1.Stop();
                timer1.Enabled = false;
                timer3.Start();
                timer3.Enabled = true;
            }
        }        

        //this is the normal timer, will be called every milliseconds.
        private void Timer2_Tick(object sender, EventArgs e)
        {
            int bottomY = Location.Y;
            // The form drops until its top reaches Y, which is below the working area. Both timers
            // then stop, and the form stays where it is.
            if (bottomY < Y)
            {
                Location = new Point(X - this.Width, bottomY + 38);
            }
            else
            {
                timer2.Stop();
                timer2.Enabled = false;
                timer3.Stop();
                timer3.Enabled = false;
            }
        }

        //Pauses at max height, for 10 seconds.
        private void Timer3_Tick(object sender, EventArgs e)
        {
            timer2.Start();
            timer2.Enabled = true;
        }
    }
}
