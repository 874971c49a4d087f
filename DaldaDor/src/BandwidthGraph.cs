using System;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

namespace DaldaDor
{
    public partial class BandwidthGraph : UserControl
    {
        Font fontText;
        int w, h;
        Bitmap tmpBMP;

        public BandwidthGraph()
        {
            InitializeComponent();
            fontText = new Font("SegoeUI", 8, FontStyle.Bold);
            // Last drawable pixel: a width of 249 gives x = 248, so the frame's right and bottom
            // edges stay inside the bitmap.
            w = this.Width - 1;
            h = this.Height - 1;
            tmpBMP = new Bitmap(this.Width, this.Height);
        }

        private void BandwidthGraph_Paint(object sender, PaintEventArgs e)
        {
            Graphics g = Graphics.FromImage(tmpBMP);
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.Clear(Color.Transparent);
            g.DrawLines(Pens.Silver, new Point[] { new Point(0, 0), new Point(w, 0), new Point(w, h), new Point(0, h), new Point(0, 0) });
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            e.Graphics.DrawImageUnscaled(tmpBMP, 0, 0);
            g.Dispose();
        }

        private void BandwidthGraph_Resize(object sender, EventArgs e)
        {
            // Paint copies the bitmap unscaled at 0,0, so it has to be replaced whenever the
            // control size changes. The old one, if any (InitializeComponent's scaling resizes
            // before the constructor makes one), is released, and the new one is at least 1 x 1,
            // as a Bitmap can't be empty.
            if (tmpBMP != null) tmpBMP.Dispose();
            tmpBMP = new Bitmap(Math.Max(1, this.Width), Math.Max(1, this.Height));
            w = this.Width - 1;
            h = this.Height - 1;
        }

        private void timer1_Tick(object sender, EventArgs e)
        {
            this.Invalidate();
        }


    }
}
