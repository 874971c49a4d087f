/*
 * A panel drawn as a rounded frame with a vertical gradient, a header strip that carries a
 * caption, and a lighter rounded body inset below it. OnPaint turns on anti-aliasing and hands off
 * to DrawCoolPanel, which builds both rounded shapes with DrawRoundRect and then draws the caption
 * twice so it appears to have a shadow. Every property setter stores its value and calls
 * Invalidate, so any change is repainted on the next paint cycle.
 */
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;


namespace ShowNetworkActivity
{
    public class CoolPanel : Panel
    {        
        private string _text;
        /// <summary>
        /// Height in pixels of the header strip; the inner body starts at this y, and the caption
        /// rectangle uses it as its height.
        /// </summary>
        private int _header_H;
        private Color _color1, _color2;
        private Color _color_bg, _color_bg2;
        private Color _color_border;
        private Color _color_fnt_shadow;
        /// <summary>
        /// _radius is the outer corner radius; _bwidth is how far the inner body is inset from the
        /// left, right and bottom edges.
        /// </summary>
        private int _radius, _bwidth;

        /// <summary>
        /// Caption layout: aligned to the left edge and centred vertically within the header
        /// height.
        /// </summary>
        private StringFormat fdraw;
        public CoolPanel()
            : base()
        {
            // Painting only in WM_PAINT and drawing through a double buffer prevent flicker;
            // ResizeRedraw repaints the whole control on resize so the gradient spans the new
            // height.
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
            SetStyle(ControlStyles.ResizeRedraw, true);

            _text = "Text Bar";
            _header_H = 30;
            _color1 = Color.FromArgb(224, 224, 224);
            _color2 = Color.Black;
            _color_bg = Color.White;
            _color_bg2 = Color.White;
            _color_border = Color.Gray;
            _color_fnt_shadow = Color.Silver;
            _radius = 8;
            _bwidth = 4;

            fdraw = new StringFormat();
            fdraw.Alignment = StringAlignment.Near;
            fdraw.LineAlignment = StringAlignment.Center;
        }

        
        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            DrawCoolPanel(e.Graphics);

        }
        private void DrawCoolPanel(Graphics g)
        {
            // The outer shape covers the whole control, shrunk by one pixel so the right and
            // bottom border lines stay inside the client area, and its gradient runs from _color1
            // at the top to _color2 at the bottom.
            using (Pen border = new Pen(_color_border))
            using (Brush outer = new LinearGradientBrush(new Point(0,0),new Point(0,this.Height),_color1,_color2))
                DrawRoundRect(g,border, outer,0,0,this.Width-1,this.Height-1,_radius);
            // With Width 200, Height 150, header 30 and border 4, the body spans x 4 to 195 and y
            // 30 to 145, so 4 pixels of the outer gradient remain visible on the left, right and
            // bottom; its radius is one less so it sits inside the outer curve.
            using (Pen border = new Pen(_color_border))
            using (Brush inner = new LinearGradientBrush(new Point(0,_header_H),new Point(0,this.Height),_color_bg,_color_bg2))
                DrawRoundRect(g,border, inner,_bwidth,_header_H,this.Width-1-2*_bwidth,this.Height-1-_header_H-_bwidth,_radius-1);
            // An empty caption skips text drawing, leaving a bare header.
            if(_text!="")
            {
                // The shadow is drawn one pixel right and down, and the foreground text is drawn
                // over it at (4, 0).
                using (Brush shadow = new SolidBrush(_color_fnt_shadow), fore = new SolidBrush(this.ForeColor))
                {
                    g.DrawString(_text, this.Font, shadow, new RectangleF(5, 1, this.Width-1-8, _header_H),fdraw);
                    g.DrawString(_text, this.Font, fore, new RectangleF(4, 0, this.Width-1-8, _header_H),fdraw);
                }
            }
        }
        /// <summary>
        /// Traces a clockwise outline: each straight edge is joined to a quarter arc of diameter 2
        /// * radius at every corner, and CloseFigure joins the last arc back to the start. The path
        /// is filled first, so the outline is drawn on top of the fill.
        /// </summary>
        private void DrawRoundRect(Graphics g, Pen p, Brush b, int X, int Y, int width, int height, int radius)
        {
            GraphicsPath gp = new GraphicsPath();

            gp.AddLine(X + radius, Y, X + width - (radius * 2), Y);
            gp.AddArc(X + width - (radius * 2), Y, radius * 2, radius * 2, 270, 90);
            gp.AddLine(X + width, Y + radius, X + width, Y + height - (radius * 2));
            gp.AddArc(X + width - (radius * 2), Y + height - (radius * 2), radius * 2, radius * 2, 0, 90);
            gp.AddLine(X + width - (radius * 2), Y + height, X + radius, Y + height);
            gp.AddArc(X, Y + height - (radius * 2), radius * 2, radius * 2, 90, 90);
            gp.AddLine(X, Y + height - (radius * 2), X, Y + radius);
            gp.AddArc(X, Y, radius * 2, radius * 2, 180, 90);
            gp.CloseFigure();
            g.FillPath(b, gp);
            g.DrawPath(p, gp);
            gp.Dispose();
        }
                        
        /// <summary>
        /// The setters store the value and call Invalidate; the getters return the stored field.
        /// </summary>
        public string SetText
        {
            get { return _text; }
            set { _text = value; Invalidate(); }
        }
        public int SetHeaderHeight
        {
            get { return _header_H; }
            set { _header_H = value; Invalidate(); }
        }
        public Color Color1
        {
            get { return _color1; }
            set { _color1 = value; Invalidate(); }
        }
        public Color Color2
        {
            get { return _color2; }
            set { _color2 = value; Invalidate(); }
        }
        public Color ColorBg
        {
            get { return _color_bg; }
            set { _color_bg = value; Invalidate(); }
        }
        public Color ColorBg2
        {
            get { return _color_bg2; }
            set { _color_bg2 = value; Invalidate(); }
        }
        public Color ColorBorder
        {
            get { return _color_border; }
            set { _color_border = value; Invalidate(); }
        }
        public Color ColorTextShadow
        {
            get { return _color_fnt_shadow; }
            set { _color_fnt_shadow = value;  Invalidate(); }
        }
        public int Radius
        {
            get { return _radius; }
            set { _radius = value; Invalidate(); }
        }
        public int BorderWidth
        {
            get { return _bwidth; }
            set { _bwidth = value; Invalidate(); }
        }
    }
}
