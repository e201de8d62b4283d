/*
 * A borderless, centered, topmost form kept out of the taskbar. Its public label lets the splash
 * controllers place and fill status text directly.
 */
using System.Drawing;
using System.Windows.Forms;
using fenvavik.utils;

namespace fenvavik.Splash
{
	public class SplashView : Form
	{
		private System.ComponentModel.Container components = null;

		public System.Windows.Forms.Label mLbInfo;
		
		public SplashView()
		{
			InitializeComponent();
		}

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#region Windows Form Designer generated code
		private void InitializeComponent()
		{
            this.mLbInfo = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // mLbInfo
            // 
            this.mLbInfo.BackColor = System.Drawing.Color.Transparent;
            this.mLbInfo.Location = new System.Drawing.Point(32, 176);
            this.mLbInfo.Name = "mLbInfo";
            this.mLbInfo.Size = new System.Drawing.Size(200, 32);
            this.mLbInfo.TabIndex = 1;
            // 
            // SplashView
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(292, 265);
            this.Controls.Add(this.mLbInfo);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "SplashView";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SplashView";
            this.TopMost = true;
            this.ResumeLayout(false);

		}

		#endregion

	}
}
