/*
 * A Panel that plots the newest NR_VALUES samples as a line with bubbles over a grid, keeps up to
 * MAX_HISTORY samples in a history list, and can lay bars built from that history over the plot.
 * Samples enter through the AddValue methods, which shift the window left, refresh the max, min,
 * total and average, and usually invalidate. OnPaint draws everything into tempBMP through g and
 * then copies the bitmap to the screen, so it relies on OnResize having created g first. The mouse
 * handlers hit-test bubbles with the layout fields (dx, dy, xspace, yspace, hg) left by the last
 * paint. DrawStats computes the stats from the history, and OnPaint draws the bars once and caches
 * the whole frame in drawStatsBMP.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;
using System.Diagnostics;



namespace DaldaDor
{
    public class CoolChart : Panel 
    {
        /// <summary>
        /// Raised by RunStats after each replayed sample with a percentage from 0 to 100.
        /// </summary>
        public delegate void StatsProgressEventHandler(int progress);
        public event StatsProgressEventHandler OnStatsProgress;
        //Declaration
        #region declaration
        private StatArrayList statsArray;
        /// <summary>
        /// Set only by DrawStats(true) and handed out by ChartStats, so it stays null until stats
        /// have been requested.
        /// </summary>
        private StatArrayList.Stats myStats;
        private int _avgValue;
        private Brush _BackBrush;
        private Color _BackColor;
        private Color _ColorBuble;
        private Color _ColorBubleBorder;
        private Color _ColorGrid;
        private Color _ColorLine;
        private Pen _GridPen;
        private Brush _GridTextBrush;
        /// <summary>
        /// Boxed ints, oldest first. AddValue and AddValueSilent trim it from the front so it never
        /// grows past MAX_HISTORY.
        /// </summary>
        private ArrayList _history;
        private int _maxValue;
        private int _minValue;
        /// <summary>
        /// When true, each add restarts max and min from the floor and rescans the window, so the
        /// scale can shrink again. When false, max only grows and min only falls.
        /// </summary>
        private bool _resetMax;
        /// <summary>
        /// Window index of the highlighted bubble, or -1 for none. Each add decrements it, so the
        /// highlight stays on the same sample as that sample moves left, and it goes negative once
        /// the sample scrolls off.
        /// </summary>
        private int _selected;
        private bool _show_avg;
        private int _statsMargin;
        private int _sizeHalf;
        private int _totValue;
        /// <summary>
        /// Holds NR_VALUES + 1 slots, but only 0 to NR_VALUES - 1 are read or written. A value of
        /// -1 marks an empty slot.
        /// </summary>
        private int[] _values ;
        /// <summary>
        /// The layout fields from here to yspace are rewritten on every paint and reused by the
        /// mouse hit tests between paints.
        /// </summary>
        private int dx;
        private int dy;
        private int h;
        private int hg;
        private int MAX_HISTORY;
        private int NR_LEVELS;
        private int NR_VALUES;
        private int valX;
        private int valX0;
        private int valY;
        private int valY0;
        private int w;
        private int wg;
        private int x;
        private int xs;
        private int xspace;
        private int y;
        private int ys;
        private int yspace;
        private int xBar;
        private int yInfo;
        private bool _drawStats;
        /// <summary>
        /// A clone of the full frame with the stats bars on it. It is null whenever the bars must
        /// be rebuilt.
        /// </summary>
        private Bitmap drawStatsBMP;
        private Bitmap tempBMP;
        /// <summary>
        /// The drawing surface on tempBMP. OnResize recreates it together with the bitmap.
        /// </summary>
        private Graphics g;
        private Font fntTahoma8;
        private Font fntTahoma9;
        private StringFormat fmt;
        private StringFormat sF;
        private Pen penLine;
        #endregion
        #region members
        public CoolChart()
        {
            // All painting happens in OnPaint into an off-screen buffer, which avoids a separate
            // background erase and the flicker it causes.
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
            // Any resize triggers a full repaint.
            SetStyle(ControlStyles.ResizeRedraw, true);
            sF = new StringFormat();
            sF.Alignment = StringAlignment.Center;
            fmt = new StringFormat();
            fmt.Alignment = StringAlignment.Far;
            fmt.LineAlignment = StringAlignment.Center;
            // Pixel units keep the text height fixed in pixels, so labels don't grow with the
            // system font scaling.
            fntTahoma9 = new Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Pixel);
            fntTahoma8 = new Font("Tahoma", 8, FontStyle.Bold, GraphicsUnit.Pixel);
            MouseClick += new MouseEventHandler(CoolChart_MouseClick);
            MouseMove += new MouseEventHandler(CoolChart_MouseMove);
            NR_VALUES = 30;
            NR_LEVELS = 8;
            _sizeHalf = 4;
            // xs is the left margin for the level labels, ys the outer margin, xBar the width of
            // the live bar at the right, and yInfo the height kept below the grid for the
            // current-value text.
            xs = 70;
            ys = 10;
            xBar = 8;
            yInfo = 25;
            _totValue = 0;
            _avgValue = 0;
            _values = new int[NR_VALUES + 1];
            _history = new ArrayList();
            MAX_HISTORY = 2000;
            _show_avg = false;
            _resetMax = true;
            _drawStats = false;
            _statsMargin = 2;
            _ColorBuble = Color.YellowGreen;
            _ColorBubleBorder = Color.ForestGreen;
            _ColorLine = _ColorBubleBorder;
            penLine = new Pen(_ColorLine,2.0f);
            // The max never falls below NR_LEVELS - 1, which keeps at least one unit per grid
            // step. The min starts at int.MaxValue so the first comparison lowers it.
            _maxValue = NR_LEVELS - 1;
            _minValue = int.MaxValue;
            xspace = xs;
            yspace = ys;
            _ColorGrid = Color.Gray;
            ForeColor = Color.White;
            _GridPen = Pens.Gray;
            _BackColor = Color.Black;
            _BackBrush = new SolidBrush(_BackColor);
            _GridTextBrush = Brushes.Gray;
            _selected = -1;
            // Fills the window with -1, so a new chart starts with no bubbles.
            ResetValues();
        }

        /// <summary>
        /// Returns the live bitmap itself. Later paints change it, and a resize replaces and
        /// releases it.
        /// </summary>
        public Image screenshot()
        {
            return tempBMP;
        }

        /// <summary>
        /// Returns the cached stats frame, or null when no bars have been drawn since the last
        /// DrawStats call or resize.
        /// </summary>
        public Image screenshotStats()
        {
            return drawStatsBMP;
        }

        #region methods

        /// <summary>
        /// Add a new value to be drawn on chart
        /// </summary>
        /// <param name="Value">Specify the value in range from 0 to MaxValue</param>
        public void AddValue(int Value)
        {
            // With the floor restored here, the scan below gives max = max(NR_LEVELS - 1, window
            // values).
            if (_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = int.MaxValue;
            }
            _totValue = 0;
            // Moves slots 1 to NR_VALUES - 1 down by one, dropping slot 0, and totals and bounds
            // the shifted values. With 30 slots, slots 1 to 29 land in 0 to 28 and the new value
            // takes slot 29.
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];
                if (_values[i] > _maxValue)
                {
                    _maxValue = _values[i];
                }
                if (_values[i] < _minValue)
                {
                    _minValue = _values[i];
                }
                // Empty -1 slots count toward the total and the min. A first sample of 60 among 29
                // empties gives a total of 31, an average of round(31 / 30) = 1, and a min of -1.
                _totValue += _values[i];
            }
            _values[NR_VALUES - 1] = Value;
            if (Value > _maxValue)
            {
                _maxValue = Value;
            }
            if (Value < _minValue)
            {
                _minValue = Value;
            }
            _totValue += Value;
            // The divisor is always NR_VALUES, whether or not the window is full.
            _avgValue = (int)Math.Round(_totValue / (double)NR_VALUES);
            _selected--;
            Invalidate();
            // Trimming before the append keeps the count at or below MAX_HISTORY after the add.
            while (_history.Count >= MAX_HISTORY)
            {
                _history.RemoveAt(0);
            }
            _history.Add( Value);
        }

        /// <summary>
        /// The same window update as AddValue, but the history is left alone. RunStats uses it so
        /// that replaying doesn't append to the list it is walking.
        /// </summary>
        public void AddValueNoHistory(int Value )
        {
            if (_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = int.MaxValue;
            }
            _totValue = 0;
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];
                if (_values[i] > _maxValue)
                {
                    _maxValue = _values[i];
                }
                if (_values[i] < _minValue)
                {
                    _minValue = _values[i];
                }
                _totValue += _values[i];
            }
            _values[NR_VALUES - 1] = Value;
            if (Value > _maxValue)
            {
                _maxValue = Value;
            }
            if (Value < _minValue)
            {
                _minValue = Value;
            }
            _totValue += Value;
            _avgValue = (int)Math.Round(_totValue / (double)NR_VALUES);
            _selected--;
            Invalidate();
        }


        /// <summary>
        /// Updates the window and the history without invalidating, so the screen shows the change
        /// only at the next paint caused elsewhere.
        /// </summary>
        public void AddValueSilent(int Value)
        {
            if (_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = int.MaxValue;
            }
            _totValue = 0;
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];
                if (_values[i] > _maxValue)
                {
                    _maxValue = _values[i];
                }
                if (_values[i] < _minValue)
                {
                    _minValue = _values[i];
                }
                _totValue += _values[i];
            }
            _values[NR_VALUES - 1] = Value;
            if (Value > _maxValue)
            {
                _maxValue = Value;
            }
            if (Value < _minValue)
            {
                _minValue = Value;
            }
            _totValue += Value;
            _avgValue = (int)Math.Round(_totValue / (double)NR_VALUES);
            _selected--;            
            while (_history.Count >= MAX_HISTORY)
            {
                _history.RemoveAt(0);
            }
            _history.Add(Value);
        }

        /// <summary>
        /// Clear all visual and internal history
        /// </summary>
        public void ClearAll()
        {
            // Hides the bars, empties the history and restores the max floor before blanking the
            // window.
            _drawStats = false;
            _history.Clear();
            _maxValue = NR_LEVELS - 1;
            _minValue = int.MaxValue;
            ResetValues();
            this.Invalidate();
        }

        /// <summary>
        /// Clear all visual from chart - values are kept
        /// </summary>
        public void ClearScreen()
        {
            // Blanks the visible window only. The history and the current max stay as they are.
            _drawStats = false;
            ResetValues();
            this.Invalidate();
        }

        /// <summary>
        /// A click selects the first bubble whose centre lies within half a step (dx across, dy
        /// down) of the pointer, with bounds exclusive. With dx = 11, a bubble at x = 100 matches
        /// pointer X values from 95 to 105. A click on no bubble clears the selection.
        /// </summary>
        void CoolChart_MouseClick(object sender, MouseEventArgs e)
        {
            _selected = -1;
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                int xbv = i * dx + xspace;
                // Computed in control coordinates, the same way OnPaint places the bubble after
                // its translate to xspace, yspace.
                int ybv = (int)Math.Round(yspace + hg - (double)_values[i] / _maxValue * hg);
                if ((xbv > e.X - dx / 2.0) & (xbv < e.X + dx / 2.0) & (ybv > e.Y - dy / 2.0) & (ybv < e.Y + dy / 2.0))
                {
                    _selected = i;
                    break;
                }
            }
            this.Invalidate();
        }

        /// <summary>
        /// Shows a hand cursor when the pointer is over a bubble, using the same box test as a
        /// click.
        /// </summary>
        void CoolChart_MouseMove(object sender, MouseEventArgs e)
        {
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                int xbv = i * dx + xspace;
                int ybv = (int)Math.Round(yspace + hg - (double)_values[i] / _maxValue * hg);
                if ((xbv > e.X - dx / 2.0) & (xbv < e.X + dx / 2.0) & (ybv > e.Y - dy / 2.0) & (ybv < e.Y + dy / 2.0))
                {
                    this.Cursor=Cursors.Hand;
                    return;
                }
            }
            this.Cursor = Cursors.Default;
        }

        protected override void OnResize(EventArgs eventargs)
        {
            base.OnResize(eventargs);
            // OnPaint draws through g, which exists only after this has run. The bitmap is at
            // least 1 x 1, as a Bitmap can't be empty, and the previous one is released.
            if (g != null)
            {
                // The Graphics is released before the bitmap it draws on.
                g.Dispose();
                tempBMP.Dispose();
            }
            tempBMP=new Bitmap(Math.Max(1, ClientSize.Width),Math.Max(1, ClientSize.Height));
            g = Graphics.FromImage(tempBMP);
            // A stats overlay cached at the old size is drawn again for the new layout.
            if (drawStatsBMP != null)
            {
                drawStatsBMP.Dispose();
                drawStatsBMP = null;
            }
            Invalidate();
        }
        
        protected override void OnPaint(PaintEventArgs e)
        {
            // The margins are restored from their base values because the code below overwrites
            // xspace and yspace with the fitted layout.
            xspace = xs;
            yspace = ys;
            w = this.Width -1;
            h = this.Height - 1;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            // Rounded frame and background with a corner radius of 6.
            DrawRoundRect(g,_GridPen, _BackBrush,0, 0,w , h , 6);
            // Provisional grid size. For a 400 x 200 control, w = 399 and h = 199, which gives wg
            // = 399 - 70 - 10 - 8 = 311 and hg = 199 - 20 - 25 = 154.
            wg = w - xspace - yspace - xBar;
            hg = h - 2 * yspace - yInfo;
            // Whole-pixel steps: dx = round(311 / 29) = 11 and dy = round(154 / 7) = 22.
            dx = (int)Math.Round((double)wg / (NR_VALUES - 1));
            dy = (int)Math.Round((double)hg / (NR_LEVELS - 1));
            // The grid is resized to exact multiples of the steps, so wg = 29 * 11 = 319 and hg =
            // 7 * 22 = 154, and every grid line lands on a whole pixel.
            wg = (NR_VALUES - 1) * dx;
            hg = (NR_LEVELS - 1) * dy;
            // The grid is re-centred vertically and pushed right, leaving xBar + yspace for the
            // live bar. In the example, yspace = round((199 - 154 - 25) / 2) = 10 and xspace = 399
            // - 319 - 10 - 8 = 62, narrower than the 70 asked for.
            yspace = (int)Math.Round((h - hg - yInfo) / 2.0);
            xspace = w - wg - yspace - xBar;
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                x = i * dx + xspace;
                g.DrawLine(_GridPen, x, yspace, x, hg + yspace);
            }
            for (int i = 0; i <= NR_LEVELS - 1; i++)
            {               
                y = i * dy + yspace;
                g.DrawLine(_GridPen, xspace, y, wg + xspace, y);
            }
            // Labels run bottom-up. Level i shows round(i / (NR_LEVELS - 1) * max), so a max of
            // 700 with 8 levels gives 0, 100, up to 700, each drawn right-aligned against the
            // grid's left edge.
            for (int i = 0; i <= NR_LEVELS - 1; i++)
            {
                string s = ((int)Math.Round(i / (double)(NR_LEVELS - 1) * _maxValue)).ToString()+" kbps";
                SizeF ss=g.MeasureString(s, fntTahoma8);
                g.DrawString(s,fntTahoma8, _GridTextBrush, xspace - ss.Width - 1, hg + yspace - i * dy - ss.Height/2f);
             }
            // The line is drawn in grid coordinates. y is flipped as hg - ay because values grow
            // upward.
            if (_show_avg)
            {
                g.TranslateTransform(xspace, yspace);
                int ay = (int)Math.Round(_avgValue / (double)_maxValue * hg);
                g.DrawLine(Pens.Red, 0, hg - ay, wg, hg - ay);
                g.ResetTransform();
            }
            // From here (0, 0) is the grid's top-left corner, and a value v sits at height hg - v
            // / max * hg.
            g.TranslateTransform(xspace, yspace);
            for (int i = 1; i <= NR_VALUES - 1; i++)
            {
                valX0 = (i - 1) * dx;
                valY0 = (int)Math.Round(_values[i - 1] / (double)_maxValue * hg);
                valX = i * dx;
                valY = (int)Math.Round(_values[i] / (double)_maxValue * hg);
                // When the previous slot is empty, the segment starts at the current point and has
                // zero length, so no line joins across a gap.
                if (_values[i - 1] < 0) { valY0 = valY; valX0 = valX; }
                // An empty current slot draws no segment.
                if (_values[i] >= 0)
                {
                    g.DrawLine(penLine, valX0, hg - valY0, valX, hg - valY);
                }
            }
            // Bubbles are drawn after the line so they sit on top. Empty slots get none.
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                valX = i * dx;
                valY = (int)Math.Round(_values[i] / (double)_maxValue * hg);
                if (_values[i] >= 0)
                {
                    if (_selected == i)
                    {
                        g.FillEllipse(Brushes.Orange, valX - _sizeHalf, hg - valY - _sizeHalf, 2 * _sizeHalf, 2 * _sizeHalf);
                        g.DrawEllipse(Pens.Red, valX - _sizeHalf - 1, hg - valY - _sizeHalf - 1, 2 * _sizeHalf + 2, 2 * _sizeHalf + 2);
                        string s = _values[i].ToString()+" kbps";
                        SizeF f = g.MeasureString(s, fntTahoma8);
                        // The label is centred on xf because sF aligns to the centre. It is
                        // clamped into the grid, so a 40-pixel label at valX = 0 moves to xf = 20,
                        // and yf is kept between 0 and hg.
                        int xf = valX;
                        int yf = (int)Math.Round(hg - valY - f.Height - _sizeHalf - 2.0f);
                        if (xf < f.Width / 2f) { xf = (int)Math.Round(f.Width / 2f); }
                        if (xf >= wg) { xf = (int)Math.Round(wg - f.Width / 2f); }
                        if (yf < 0) { yf = 0; }
                        if (yf > hg) { yf = hg; }
                        using (Brush textBrush = new SolidBrush(ForeColor))
                            g.DrawString(s, fntTahoma8, textBrush, xf, yf, sF);
                    }
                    else
                    {
                        using (Brush bubbleBrush = new SolidBrush(_ColorBuble))
                            g.FillEllipse(bubbleBrush, valX - _sizeHalf, hg - valY - _sizeHalf, 2 * _sizeHalf, 2 * _sizeHalf);
                        using (Pen bubblePen = new Pen(_ColorBubleBorder))
                            g.DrawEllipse(bubblePen, valX - _sizeHalf, hg - valY - _sizeHalf, 2 * _sizeHalf, 2 * _sizeHalf);
                    }
                }
            }
            // The live bar for the newest slot is drawn as 2-pixel stripes up to that value's
            // height. An empty slot clamps to 0 and draws no stripes.
            int valf = _values[NR_VALUES - 1];
            valY = (int)Math.Round((double)valf * hg / _maxValue);
            if (valY < 0) valY = 0;
            for (int i = 0; i < valY; i += 2)
                g.DrawLine(Pens.Lime, wg + yspace / 2, hg - i, wg + yspace / 2 + xBar, hg - i);
            string sff=valf.ToString()+ "\r\nkbps";
            if (valf<0) sff = "";
            // fmt aligns right and centres vertically on this point, so the text ends just right
            // of the bar, below the grid. An empty slot shows nothing.
            g.DrawString(sff, fntTahoma9, Brushes.LimeGreen, wg + xBar + yspace - 1, hg + yspace + 4, fmt);
            g.ResetTransform();
            if (_drawStats)
            {
                // Once drawn, the overlay is cached as a copy of the whole bitmap. Later paints
                // copy that cache, so line updates under it stay hidden until DrawStats or a
                // resize clears it.
                if (drawStatsBMP!=null)
                {
                   g.DrawImageUnscaled(drawStatsBMP,0,0);
                }
                else
                {
                    // The bars need at least two history samples. With fewer, stats mode switches
                    // itself off.
                    if (_history.Count > 1)
                    {
                        g.TranslateTransform(xspace, yspace);
                        // The selection is cleared so no highlighted bubble shows through the
                        // overlay.
                        SelectedItem = -1;
                        // Half-transparent black dims the chart behind the bars.
                        using (Brush shade = new SolidBrush(Color.FromArgb(128, Color.Black)))
                            g.FillRectangle(shade, -_sizeHalf, -_sizeHalf, wg + xBar + yspace, hg + 2 * _sizeHalf + 2);
                        // One bar per grid row. The top row (i = 1) reads fr[NR_LEVELS - 2] and
                        // the bottom row reads fr[0], so higher bins are drawn higher.
                        for (int i = 1; i <= NR_LEVELS - 1; i++)
                        {
                            y = (i - 1) * dy;
                            // The width is the bin's share of wg, truncated. A share of 0.5 with
                            // wg = 319 gives 159.
                            int xf = (int)((statsArray.fr[NR_LEVELS - 1 - i] * 100) * wg / 100);
                            // A full-width bar starting at x = 1 would end at wg + 1. This pulls
                            // its edge back to wg - 1.
                            if (xf==wg) xf -=2;
                            Color c,co;
                            // Rows in the upper half (1 to 4 of 7 when NR_LEVELS is 8) are green,
                            // the rest yellow, and the bottom row red.
                            if (i<=NR_LEVELS/2)
                            {
                                c=Color.LimeGreen;
                                co=Color.ForestGreen;
                            }
                            else
                            {
                                c=Color.Yellow;
                                co=Color.DarkOrange;
                            }
                            if (i==NR_LEVELS-1)
                            {
                                c=Color.Red;
                                co = Color.DarkRed;
                            }
                            int stmar = 4;
                            // lgb1 shades the whole bar, and lgb2 adds a 4-pixel highlight strip
                            // along its top.
                            LinearGradientBrush lgb2 = new LinearGradientBrush(new Point(0, 0), new Point(0, stmar), c, Color.FromArgb(128,Color.White));
                            LinearGradientBrush lgb1 = new LinearGradientBrush(new Point(0, 0), new Point(0, dy), Color.FromArgb(220, c), Color.FromArgb(255, co));
                            g.FillRectangle(lgb1, 1, y + _statsMargin, xf , dy - 2 * _statsMargin);
                            g.FillRectangle(lgb2, 1, y + _statsMargin, xf, stmar);
                            lgb1.Dispose();
                            lgb2.Dispose();
                            g.DrawRectangle(Pens.Black, 1, y + _statsMargin, xf , dy - 2 * _statsMargin);
                            // "##0.#" keeps at most one decimal, so a share of 0.1234 reads
                            // "12.3%".
                            string s0 = ((float)(statsArray.fr[NR_LEVELS - 1 - i] * 100)).ToString("##0.#") + "%";
                            SizeF f0=g.MeasureString(s0, fntTahoma9);
                            // The text sits inside the bar's right end, or just after the bar when
                            // it is wider than the bar. A black copy one pixel down and right
                            // gives it a shadow.
                            float xx = xf - f0.Width;
                            if (xx < 0) xx = xf+1;
                            g.DrawString(s0, fntTahoma9,Brushes.Black,xx+1, y + 1 + (dy - f0.Height) / 2.0f);
                            g.DrawString(s0, fntTahoma9, Brushes.White, xx, y + (dy - f0.Height) / 2.0f);
                        }
                        g.ResetTransform();
                        drawStatsBMP = (Bitmap)tempBMP.Clone();
                    }
                    else
                    {
                        _drawStats = false;
                        drawStatsBMP = null;
                    }
                }
                GC.Collect();
            }
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            // Copies the finished frame to the screen.
            e.Graphics.DrawImageUnscaled(tempBMP, 0, 0);
        }


        /// <summary>
        /// Switch between the normal view and the state bars view
        /// </summary>
        /// <param name="ShowStatsBars">true - Bar view / false - normal view</param>
        public void DrawStats(bool ShowStatsBars)
        {
            // Dropping the cache makes the next paint rebuild the bars from fresh stats.
            _drawStats = ShowStatsBars;
            if (drawStatsBMP != null) drawStatsBMP.Dispose();
            drawStatsBMP = null;
            if (_drawStats)
            {
                // The bins come from the live history list, with NR_LEVELS - 1 bins, one per bar
                // row.
                statsArray = new StatArrayList(GetHistory, NR_LEVELS - 1,true);
                myStats = statsArray.GetStats();
            }
            GC.Collect();
            this.Invalidate();
        }


        /// <summary>
        /// Explode all the history values into the chart
        /// </summary>
        public void RunStats()
        {
            // Replays every history sample through the window, selecting the newest slot each
            // time. Refresh paints at once and DoEvents keeps the UI responsive between steps.
            // Progress is i * 100 / (Count - 1), so 5 samples report 0, 25, 50, 75 and 100, and a
            // single sample reports 100.
            if (_history.Count > 0)
            {
                for (int i = 0; i < _history.Count; i++)
                {
                    AddValueNoHistory((int)_history[i]);
                    _selected = NR_VALUES - 1;
                    this.Refresh();
                    Application.DoEvents();
                    if (OnStatsProgress != null)
                    { 
                        OnStatsProgress.Invoke(_history.Count > 1 ? (i * 100)/(_history.Count-1) : 100); 
                    }
                }
            }
        }

        private void ResetValues()
        {
           // A fresh array, so a changed NR_VALUES takes effect. Every slot becomes -1, which
           // marks it empty for drawing, and the total starts again from those slots alone.
           _values=new int[NR_VALUES+1];
           _totValue = 0;
           for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                _values[i] = -1;
                // Since -1 never exceeds the max floor, only the min changes, ending at -1. The
                // total is -NR_VALUES, so the average becomes round(-30 / 30) = -1.
                if (_values[i] > _maxValue)
                {
                    _maxValue = _values[i];
                }
                if (_values[i] < _minValue)
                {
                    _minValue = _values[i];
                }
                _totValue += _values[i];
            }
            _avgValue = (int)Math.Round(_totValue / (double)NR_VALUES);
        }

        #endregion

        #region properties

        /// <summary>
        /// Each set builds a new brush for the background.
        /// </summary>
        public Color ColorBackGraph
        {
           get { return _BackColor; }
            set
            {
                _BackColor = value;
               _BackBrush = new SolidBrush(_BackColor);
                Invalidate();
            }
        }

        public Color ColorBubbles
        {
            get { return _ColorBuble; }
            set
            {
                _ColorBuble = value;
                Invalidate();
            }
        }

        public Color ColorBubblesBorder
        {
            get { return _ColorBubleBorder; }
            set
            {
                _ColorBubleBorder = value;
                Invalidate();
            }
        }

        /// <summary>
        /// Sets both the grid line pen and the label brush.
        /// </summary>
        public Color ColorGridLables
        {
            get { return _ColorGrid; }
            set
            {
                _ColorGrid = value;
                _GridPen = new Pen(_ColorGrid);
                _GridTextBrush = new SolidBrush(_ColorGrid);
                Invalidate();
            }
        }

        /// <summary>
        /// The line pen is rebuilt at a width of 2 pixels.
        /// </summary>
        public Color ColorLine
        {
            get { return _ColorLine; }
            set
            {
                _ColorLine = value;
                penLine = new Pen(_ColorLine,2.0f);
                this.Invalidate();
            }
        }

        public int Count
        {
            get { return _history.Count; }
        }

        /// <summary>
        /// Returns the live list itself, not a copy.
        /// </summary>
        public ArrayList GetHistory
        {
            get { return _history; }
        }

        /// <summary>
        /// Remove from history all the 'zero' values at the beginning - when conecting
        /// </summary>
        public void HistoryCleanFirsts()
        {
            while (_history.Count > 0 && (int)_history[0] == 0) _history.RemoveAt(0);
            // After the leading zeros are gone, the first non-zero sample is removed too, so [0,
            // 0, 5, 7] becomes [7].
            if (_history.Count > 0) _history.RemoveAt(0);
        }

        public int MaxValue
        {
            get
            {
                return _maxValue;
            }
        }

        /// <summary>
        /// Stays at -1 while the window still holds empty slots, because those count toward the
        /// min.
        /// </summary>
        public int MinValue
        {
            get
            {
                return _minValue;
            }
        }        

        public bool ResetMaxValueOnAdd
        {
            get
            {
                return _resetMax;
            }
            set
            {
                _resetMax = value;
                this.Invalidate();
            }
        }

        public int SelectedItem
        {
            get
            {
                return _selected;
            }
            set
            {
                _selected = value;
                this.Invalidate();
            }
        }

        /// <summary>
        /// Resets the max to the new floor without rescanning the window, so larger samples raise
        /// it again only on the next add.
        /// </summary>
        public int SetNumberLevels
        {
            get
            {
                return NR_LEVELS;
            }
            set
            {
                NR_LEVELS = value;
                _maxValue = NR_LEVELS - 1;
                Invalidate();
            }
        }

        /// <summary>
        /// ResetValues builds a window of the new size, which blanks every visible sample.
        /// </summary>
        public int SetNumberValues
        {
            get
            {
                return NR_VALUES;
            }
            set
            {
                NR_VALUES = value;
                ResetValues();
                this.Invalidate();
            }
        }

        public int SetSizeHalfBubble
        {
            get
            {
                return _sizeHalf;
            }
            set
            {
                _sizeHalf = value;
                this.Invalidate();
            }
        }
        
        /// <summary>
        /// The setter doesn't invalidate, so the change shows at the next paint.
        /// </summary>
        public bool ShowAverageLine
        {
            get { return _show_avg; }
            set { _show_avg = value; }
        }

        public int SetStatsMargin
        {
            get
            {
                return _statsMargin;
            }
            set
            {
                _statsMargin = value;
                Invalidate();
            }
        }

        #endregion

        /// <summary>
        /// Null until DrawStats(true) has run.
        /// </summary>
        public StatArrayList.Stats ChartStats()
        {
            return myStats;
        }
        #endregion

        #region private_members
        /// <summary>
        /// Builds a closed path of four straight sides joined by quarter arcs, each arc fitted in a
        /// square of side 2 * radius, then fills it with b and outlines it with p.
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
        #endregion

    }
}
