/*
 * Keeps a sliding window of integer samples, plus an optional second series, and renders it into
 * an off-screen bitmap that is copied to the panel on paint. The Add methods shift the window
 * left, store the new sample in the last slot, and recompute the scale maximum, the minimum and
 * the average. OnPaint draws each sample as a vertical bar scaled against _maxValue, while
 * X_OnPaint draws a gridded chart of lines and bubbles with a selection label and a current-value
 * bar. OnResize derives the column step and rebuilds the bitmap, and the mouse handlers hit-test
 * using the layout that X_OnPaint computes. A slot holding -1 means no sample, and the drawing
 * code skips it.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace ShowNetworkActivity
{
    public class SimpleChart : Panel
    {
        int NR_VALUES;//number of values existing on the horizontal axis
        int NR_LEVELS;//number of levels existing on the vertical axis
        /// <summary>
        /// _totValue is the sum of all NR_VALUES slots of _values, including -1 placeholders;
        /// _avgValue is that sum divided by NR_VALUES and rounded.
        /// </summary>
        int _avgValue, _totValue;
        /// <summary>
        /// Only slots 0 to NR_VALUES-1 take part in shifting and drawing; slot 0 holds the oldest
        /// sample and slot NR_VALUES-1 the newest.
        /// </summary>
        int[] _values;
        int[] _values2;
        int _maxValue, _minValue;
        
        /// <summary>
        /// Index of the highlighted sample, or -1 for none. Each add decrements it so the highlight
        /// stays on the same sample as that sample moves left.
        /// </summary>
        int _selected;
        
        /// <summary>
        /// Bubble radius in pixels; bubbles are drawn 2 * _sizeHalf wide.
        /// </summary>
        int _sizeHalf;

        int valX,valY, valY2;

        /// <summary>
        /// dx is the horizontal pixel step between samples; dy is the vertical step between grid
        /// levels.
        /// </summary>
        int dx,dy;

        int w, h;

        Color _ColorBuble, _ColorBubleBorder;

        Color _ColorLine, _ColorLine2;
        Pen penLine, penLine2;

        Color _BackColor;
        Brush _BackBrush;

        Pen _GridPen;
        Brush _GridTextBrush;
        Color _ColorGrid;
        int xs, ys;//x space and y space

        /// <summary>
        /// Grid layout computed by X_OnPaint: wg and hg are the grid size, and xspace and yspace
        /// are its offset inside the control.
        /// </summary>
        int wg, hg, yspace, x, y, xspace;

        int valX0,valY0;

        /// <summary>
        /// Pixels reserved for the current-value bar on the right and for an info line below the
        /// grid; both start at 0.
        /// </summary>
        int xBar, yInfo;

        bool _show_avg, _resetMax;

        /// <summary>
        /// All chart drawing goes into tempBMP through g, and the paint methods then copy the
        /// bitmap to the screen.
        /// </summary>
        Bitmap tempBMP;
        Graphics g;
        Font fntTahoma8, fntTahoma9;
        /// <summary>
        /// fmt right-aligns and vertically centres the current-value text; sF centres the selection
        /// label horizontally.
        /// </summary>
        StringFormat fmt, sF;

        public SimpleChart()
            : base()
        {            
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
            SetStyle(ControlStyles.ResizeRedraw, true);

            sF = new StringFormat();
            sF.Alignment = StringAlignment.Center;

            fmt = new StringFormat();
            fmt.Alignment = StringAlignment.Far;
            fmt.LineAlignment = StringAlignment.Center;
            fntTahoma9 = new Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Pixel);
            fntTahoma8 = new Font("Tahoma", 8, FontStyle.Bold, GraphicsUnit.Pixel);

            NR_VALUES = 30;
            NR_LEVELS = 8;
            
            _sizeHalf = 4;

            xs = 0; ys = 0;
            xBar = 0;
            yInfo = 0;
            
            _totValue = 0;
            _avgValue = 0;
            _values = new int[NR_VALUES + 1];
            _values2 = new int[NR_VALUES + 1];
            _show_avg = false;
            _resetMax = true;

            _ColorBuble = Color.YellowGreen;
            _ColorBubleBorder = Color.ForestGreen;
            _ColorLine = _ColorBubleBorder;
            _ColorLine2 = Color.Red;
            penLine = new Pen(_ColorLine, 2);
            penLine2 = new Pen(_ColorLine2, 2);

            // Baseline scale: with 8 levels the maximum is never below 7, so small values are not
            // stretched to full height.
            _maxValue = NR_LEVELS - 1;
            // Starts above any possible sample so the first comparison always replaces it.
            _minValue = Int32.MaxValue;
            xspace = xs;
            yspace = ys;

            _ColorGrid = Color.Gray;
            this.ForeColor = Color.White;
            _GridPen = Pens.Gray;
                        
            _BackColor = Color.Black;_BackBrush = new SolidBrush(_BackColor);
            
            _GridTextBrush = Brushes.Gray;

            _selected = -1;

            // Fills every slot with the -1 marker for no sample.
            ResetValues();

            // OnResize disposes g and tempBMP before replacing them, so both must exist before the
            // first resize.
            tempBMP = new Bitmap(this.ClientSize.Width, this.ClientSize.Height);
            g = Graphics.FromImage(tempBMP);
   
        }

        /// <summary>
        /// Returns the bitmap object itself, holding the last rendered frame; it is replaced
        /// whenever the control is resized.
        /// </summary>
        public Image screenshot()
        {
            return tempBMP;
        }
        
        public void AddValue(int Value)
        {
            // When the reset flag is on, the maximum and minimum are rebuilt from the current
            // window on every add; when it is off, they only widen over time.
            if(_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = Int32.MaxValue;
            }
            _totValue = 0;
            // Shifts each slot one place left, dropping slot 0, and recomputes the scale and total
            // over the shifted values in the same pass.
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];                
                if (_values[i] > _maxValue) _maxValue = _values[i];
                if (_values[i] < _minValue) _minValue = _values[i];
                _totValue += _values[i];
            }
            // The newest sample always goes into the last used slot, NR_VALUES-1.
            _values[NR_VALUES - 1] = Value;
            if (Value > _maxValue) _maxValue = Value;
            if (Value < _minValue) _minValue = Value;
            _totValue += Value;
            // For example, one sample of 30 added to a fresh window gives a total of 29 * (-1) +
            // 30 = 1 and an average of round(1 / 30) = 0.
            _avgValue = (int)Math.Round((double)_totValue / NR_VALUES);
            _selected--;
            Invalidate();
        }

        /// <summary>
        /// Shifts both series together, and the second series widens the same shared maximum and
        /// minimum. Only the first series counts toward the total and average. This method does not
        /// call Invalidate, so the caller must request the repaint.
        /// </summary>
        public void AddValuePair(int Value, int Value2)
        {
            if (_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = Int32.MaxValue;
            }
            _totValue = 0;
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];
                _values2[i] = _values2[i + 1];
                if (_values[i] > _maxValue) _maxValue = _values[i];
                if (_values[i] < _minValue) _minValue = _values[i];
                if (_values2[i] > _maxValue) _maxValue = _values2[i];
                if (_values2[i] < _minValue) _minValue = _values2[i];
                _totValue += _values[i];
            }
            _values[NR_VALUES - 1] = Value;
            _values2[NR_VALUES - 1] = Value2;
            if (Value > _maxValue) _maxValue = Value;
            if (Value < _minValue) _minValue = Value;
            if (Value2 > _maxValue) _maxValue = Value2;
            if (Value2 < _minValue) _minValue = Value2;
            _totValue += Value;
            _avgValue = (int)Math.Round((double)_totValue / NR_VALUES);
            _selected--;
        }

        /// <summary>
        /// Performs the same steps as AddValue, including the repaint request.
        /// </summary>
        public void AddValueNoHistory(int Value)
        {
            if (_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = Int32.MaxValue;
            }
            _totValue = 0;
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];
                if (_values[i] > _maxValue) _maxValue = _values[i];
                if (_values[i] < _minValue) _minValue = _values[i];
                _totValue += _values[i];
            }
            _values[NR_VALUES - 1] = Value;
            if (Value > _maxValue) _maxValue = Value;
            if (Value < _minValue) _minValue = Value;
            _totValue += Value;
            _avgValue = (int)Math.Round((double)_totValue / NR_VALUES);
            _selected--;
            Invalidate();
        }

        /// <summary>
        /// Performs the same steps as AddValue but does not call Invalidate, leaving the repaint to
        /// the caller.
        /// </summary>
        public void AddValueSilent(int Value)
        {
            if (_resetMax)
            {
                _maxValue = NR_LEVELS - 1;
                _minValue = Int32.MaxValue;
            }
            _totValue = 0;
            for (int i = 0; i <= NR_VALUES - 2; i++)
            {
                _values[i] = _values[i + 1];
                if (_values[i] > _maxValue) _maxValue = _values[i];
                if (_values[i] < _minValue) _minValue = _values[i];
                _totValue += _values[i];
            }
            _values[NR_VALUES - 1] = Value;
            if (Value > _maxValue) _maxValue = Value;
            if (Value < _minValue) _minValue = Value;
            _totValue += Value;
            _avgValue = (int)Math.Round((double)_totValue / NR_VALUES);
            _selected--;            
        }

        /// <summary>
        /// Clears the samples and also returns the scale to its baseline of NR_LEVELS - 1.
        /// </summary>
        public void ClearAll()
        {
            _maxValue = NR_LEVELS - 1;
            _minValue = Int32.MaxValue;
            ResetValues();
            this.Invalidate();
        }

        /// <summary>
        /// Clears the samples but keeps the current maximum, so the scale stays as it is until the
        /// next add recomputes it.
        /// </summary>
        public void ClearScreen()
        {
            ResetValues();
            this.Invalidate();
        }

        /// <summary>
        /// Selects the first sample whose plotted point lies within half a column and half a level
        /// of the click, or clears the selection if none does. It relies on the xspace, yspace, hg,
        /// dx and dy values last set by the layout code.
        /// </summary>
        private void SimpleChart_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            _selected = -1;
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                int dcx = (i * dx) + xspace;
                // Maps a value to a y coordinate, with 0 at the grid bottom (yspace + hg) and
                // _maxValue at the grid top (yspace).
                int dcy = (int)Math.Round(yspace + hg - ((double)_values[i] / _maxValue) * hg);

                if (dcx > e.X - dx/2.0 && dcx < e.X + dx/2.0 && dcy > e.Y - dy/2.0 && dcy < e.Y + dy/2.0)
                {
                    _selected = i;break;
                }
            }
          
            Invalidate();
        }

        /// <summary>
        /// Uses the same hit box as the click handler to show a hand cursor over a plotted point.
        /// </summary>
        private void SimpleChart_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                int dcx = (i * dx) + xspace;
                int dcy = (int)Math.Round(yspace + hg - ((double)_values[i] / _maxValue) * hg);

                if (dcx > e.X - dx/2.0 && dcx < e.X + dx/2.0 && dcy > e.Y - dy/2.0 && dcy < e.Y + dy/2.0)
                {
                    this.Cursor = Cursors.Hand; return;
                }
                    
            }
            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// For a 301 x 141 control, w = 300 and dx = round(300 / 29) = 10, so w is snapped to 290;
        /// h = 140, dy = round(140 / 7) = 20, and h stays 140. The bitmap is therefore 290 x 140.
        /// </summary>
        protected override void OnResize(EventArgs eventargs)
        {
            base.OnResize(eventargs);

            w = this.Width-1; h = this.Height-1;
            dx = (int)Math.Round(((double)w) / (NR_VALUES - 1));
            dy = (int)Math.Round(((double)h) / (NR_LEVELS - 1));
            w = (NR_VALUES-1) * dx;
            h = (NR_LEVELS - 1) * dy;

            // Bitmap throws ArgumentException for a zero size. With NR_VALUES = 30, a width of 15
            // or less rounds dx, and then w, to 0, so the bitmap is at least 1 x 1. The previous
            // bitmap and its Graphics are released.
            g.Dispose();
            tempBMP.Dispose();
            tempBMP = new Bitmap(Math.Max(1, w), Math.Max(1, h));
            g = Graphics.FromImage(tempBMP);
                        
            Invalidate();
        }

        /// <summary>
        /// Draws each sample as a bar rising from the bottom of the bitmap, with _values in penLine
        /// and _values2 in penLine2, then copies the bitmap to the screen at (0, 0).
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.Clear(_BackColor);

            g.TranslateTransform(xspace, yspace);
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                valX = (i * dx);
                // With h = 140 and _maxValue = 100, a sample of 50 gives round(0.5 * 140) = 70, so
                // its bar runs from y 140 up to y 70.
                valY = (int)Math.Round((double)_values[i] / _maxValue * h);
                valY2 = (int)Math.Round((double)_values2[i] / _maxValue * h);
                
                // The taller bar is drawn first so the shorter bar in the same column stays
                // visible on top of it. A negative value, such as the -1 marker, draws no bar.
                if (_values[i] > _values2[i])
                {                   
                    if (_values[i] >= 0) g.DrawLine(penLine, valX, h, valX, h - valY);
                    if (_values2[i] >= 0) g.DrawLine(penLine2, valX, h, valX, h - valY2);                
                }
                else
                {
                    if (_values2[i] >= 0) g.DrawLine(penLine2, valX, h, valX, h - valY2);
                    if (_values[i] >= 0) g.DrawLine(penLine, valX, h, valX, h - valY);                                                    
                }
            }

            g.ResetTransform();

            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            e.Graphics.DrawImageUnscaled(tempBMP, 0, 0);
        }

        /// <summary>
        /// Renders the full chart into the bitmap: background, grid, optional average line,
        /// connecting lines, bubbles, the selection label, and the current-value bar and text.
        /// </summary>
        protected void X_OnPaint(PaintEventArgs e)
        {
            xspace = xs;
            yspace = ys;
            w = this.Width-1; h = this.Height-1;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            
            g.FillRectangle(_BackBrush, -2, -2, w+4, h+4);
            // For a 301 x 141 control with zero margins, wg = 300 and hg = 140 at first; after
            // snapping, dx = 10, wg = 290, dy = 20 and hg = 140.
            wg = w - xspace - yspace-xBar; hg = h - 2 * yspace - yInfo;
            dx = (int)Math.Round(((double)wg) / (NR_VALUES - 1));
            dy = (int)Math.Round(((double)hg) / (NR_LEVELS - 1));
            wg = (NR_VALUES - 1) * dx;
            hg = (NR_LEVELS - 1) * dy;
            // Centres the grid vertically in the space left above the info line.
            yspace = (int)Math.Round((h - hg - yInfo) / 2.0);

            // Right-aligns the grid before the value bar; in the example above, xspace = 300 - 290
            // - 0 - 0 = 10.
            xspace = w - wg - yspace-xBar;
            for (int i = 0; i <= NR_VALUES - 1; i++)
            {               
                x = (i * dx) + xspace;                          
                g.DrawLine(_GridPen, x, yspace, x, hg + yspace);                
            }            

            for (int i = 0; i <= NR_LEVELS - 1; i++)
            {
                y = (i * dy) + yspace;                
                g.DrawLine(_GridPen, xspace, y, wg + xspace, y);                
            }
            int dyavg;
            if (_show_avg)
            {
                g.TranslateTransform(xspace, yspace);
                
                dyavg = (int)Math.Round((double)_avgValue / _maxValue * hg);
                g.DrawLine(Pens.Red, 0, hg - dyavg, wg, hg - dyavg);

                g.ResetTransform();
            }

            
            g.TranslateTransform(xspace, yspace);

            // Joins each sample to the one before it; a segment is drawn only when the current
            // sample is non-negative.
            for (int i = 1; i <= NR_VALUES - 1; i++)
            {                
                valX0 = (i - 1) * dx;
                valY0 = (int)Math.Round((double)_values[i - 1]/ _maxValue * hg);

                valX = (i) * dx;
                valY = (int)Math.Round((double)_values[i]/ _maxValue * hg);
                // When the previous slot is empty, the segment starts at the current point, so
                // nothing visible joins it to an empty slot.
                if (_values[i - 1] < 0) { valY0 = valY; valX0 = valX; }
                if (_values[i] >= 0) g.DrawLine(penLine, valX0, hg-valY0, valX, hg-valY);
            }

            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                valX = (i * dx);
                valY = (int)Math.Round((double)_values[i] / _maxValue * hg);
                if (_values[i] >= 0)
                {
                    // The selected sample is drawn as an orange bubble with a red ring one pixel
                    // larger, and a label showing its value is placed above it.
                    if (_selected == i)
                    {
                        g.FillEllipse(Brushes.Orange, valX - _sizeHalf, hg - valY - _sizeHalf, 2 * _sizeHalf, 2 * _sizeHalf);
                        g.DrawEllipse(Pens.Red, valX - _sizeHalf - 1, hg - valY - _sizeHalf - 1, 2 * _sizeHalf + 2, 2 * _sizeHalf + 2);

                        string strSelection = _values[i] + " kbps";
                        SizeF sizestr = g.MeasureString(strSelection, fntTahoma8);

                        int dcsx = valX;
                        int dcsy = (int)Math.Round(hg - valY - sizestr.Height - _sizeHalf - 2);
                        // Keeps the centred label inside the grid: it is pushed right by half its
                        // width near the left edge, moved left at or past wg, and held between y 0
                        // and hg.
                        if (dcsx < sizestr.Width / 2) dcsx = (int)Math.Round(sizestr.Width / 2);
                        if (dcsx >= wg) dcsx = (int)Math.Round(wg - sizestr.Width / 2);
                        if (dcsy < 0) dcsy = 0;
                        if (dcsy > hg) dcsy = hg;
                        g.DrawString(strSelection, fntTahoma8, new SolidBrush(ForeColor), dcsx, dcsy,sF);
                    }
                    else
                    {
                        g.FillEllipse(new SolidBrush(_ColorBuble), valX - _sizeHalf, hg - valY - _sizeHalf, 2 * _sizeHalf, 2 * _sizeHalf);
                        g.DrawEllipse(new Pen(_ColorBubleBorder), valX - _sizeHalf, hg - valY - _sizeHalf, 2 * _sizeHalf, 2 * _sizeHalf);
                    }
                }
            }
            // The current-value bar is built from horizontal lines every 2 pixels up to the scaled
            // height of the newest sample, so it looks striped; a negative value gives a height of
            // 0.
            int val = _values[NR_VALUES - 1];
            valY = (int)Math.Round((double)val * hg / _maxValue);
            if (valY < 0) valY = 0;
            for(int i = 0; i<valY; i+=2)
                g.DrawLine(Pens.Lime, wg + yspace/2, hg - i, wg+yspace/2+xBar, hg - i);

            // The text sits below the grid and is right-aligned; an empty slot shows no text.
            string so = val + "\r\nkbps";
            
            if (val < 0) so = "";
            g.DrawString(so, fntTahoma9, Brushes.LimeGreen, wg + xBar+yspace-1, hg + yspace + 4,fmt);

            g.ResetTransform();

            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            e.Graphics.DrawImageUnscaled(tempBMP, 0, 0);
        }

        /// <summary>
        /// Allocates fresh arrays and marks every used slot with -1. This adds -NR_VALUES to
        /// _totValue, and the next add recomputes the total from zero.
        /// </summary>
        private void ResetValues()
        {
            _values = new int[NR_VALUES + 1];
            _values2 = new int[NR_VALUES + 1];

            for (int i = 0; i <= NR_VALUES - 1; i++)
            {
                _values[i] = -1;
                // A -1 entry can only lower the minimum; it never raises a maximum that is already
                // at least -1.
                if (_values[i] > _maxValue) _maxValue = _values[i];
                if (_values[i] < _minValue) _minValue = _values[i];

                _values2[i] = -1;
                if (_values2[i] > _maxValue) _maxValue = _values2[i];
                if (_values2[i] < _minValue) _minValue = _values2[i];
                _totValue += _values[i];
            }
            _avgValue = (int)Math.Round((double)_totValue / NR_VALUES);
        }

        /// <summary>
        /// Setting the colour also replaces the background brush that X_OnPaint uses.
        /// </summary>
        public Color ColorBackGraph
        {
            get { return _BackColor; }
            set { _BackColor = value;_BackBrush = new SolidBrush(_BackColor); Invalidate(); }
        }

        public Color ColorBubbles
        {
            get { return _ColorBuble; }
            set { _ColorBuble = value; Invalidate(); }
        }
        public Color ColorBubblesBorder
        {
            get { return _ColorBubleBorder; }
            set { _ColorBubleBorder = value; Invalidate(); }
        }

        public Color ColorGridLables
        {
            get { return _ColorGrid; }
            // Rebuilds both the grid pen and the grid text brush from the new colour.
            set { _ColorGrid = value; _GridPen = new Pen(_ColorGrid); _GridTextBrush = new SolidBrush(_ColorGrid);Invalidate(); }
        }
        public Color ColorLine
        {
            get { return _ColorLine; }
            // Line pens are always 2 pixels wide.
            set { _ColorLine = value; penLine = new Pen(_ColorLine,2); Invalidate(); }
        }
        public Color ColorLine2
        {
            get { return _ColorLine2; }
            set { _ColorLine2 = value; penLine2 = new Pen(_ColorLine2, 2); Invalidate(); }
        }
        public int MaxValue
        {
            get { return _maxValue; }
        }
        public int MinValue
        {
            get { return _minValue; }
        }
        /// <summary>
        /// When false, MaxValue and MinValue keep their extremes across adds instead of being
        /// recomputed from the current window.
        /// </summary>
        public bool ResetMaxValueOnAdd
        {
            get { return _resetMax; }
            set { _resetMax = value; Invalidate(); }
        }
        public int SelectedItem
        {
            get { return _selected; }
            set { _selected = value; Invalidate(); }
        }
        public int SetNumberLevels
        {
            get { return NR_LEVELS; }
            // Changing the level count also resets the scale to the new baseline of NR_LEVELS - 1.
            set { NR_LEVELS = value; _maxValue = NR_LEVELS - 1; Invalidate(); }
        }
        public int SetNumberValues
        {
            get { return NR_VALUES; }
            // Changing the window size discards all samples, and the column step is laid out again.
            set { NR_VALUES = value; ResetValues(); OnResize(EventArgs.Empty); }
        }
        public int SetSizeHalfBubble
        {
            get { return _sizeHalf; }
            set { _sizeHalf = value; Invalidate(); }
        }
        public bool ShowAverageLine
        {
            get { return _show_avg; }
            // This setter does not call Invalidate, so the change appears on the next repaint.
            set { _show_avg = value; }
        }

        /// <summary>
        /// Builds the same clockwise rounded outline used by CoolPanel, with quarter arcs of
        /// diameter 2 * radius at the corners, then fills the path and draws its outline on top.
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
    }
}
