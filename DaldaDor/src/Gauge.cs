/*
 * Draws an analog gauge as a Windows Forms panel by layering images: a stretched background, a
 * needle rotated about the pivot with an optional shifted shadow, and an unrotated center cap. A
 * value maps to an angle as value times the degrees-per-unit step plus the start angle, wrapped
 * once below 360. Painting goes into a persistent off-screen bitmap and its Graphics, both built
 * in OnResize, and the finished bitmap is then copied to the screen. In spring mode, setting Value
 * starts a timer whose ticks walk the shown value toward the target and repaint, and the timer
 * stops itself once they meet; otherwise the needle jumps at once.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace DaldaDor
{
    public class Gauge : System.Windows.Forms.Panel
    {
        private Image _img_bg;
        private Image _img_ac;
        private Image _img_ac_shadow;
        private Image _img_capac;

        private int _value = 0;
        /// <summary>
        /// Value the needle currently shows; in spring mode it trails _value until the timer
        /// catches up.
        /// </summary>
        private int _value_old = 0;
        private float _step = 0;
        /// <summary>
        /// Fixed here, and _step is derived from it only once, in the constructor.
        /// </summary>
        private int _maxValue = 100; //Maximum Value of Indicator
        /// <summary>
        /// Needle angle in degrees, already wrapped; OnPaint reads it for both the rotation and the
        /// shadow band.
        /// </summary>
        private float _angle = 0;
        private float _angle0 = 0;

        private int _ac_height;

        private bool _isSpring = false;
        private bool _showShadow = true;

        private int _offsetX = -2;
        private int _offsetY = 0;
        private int w; //center of control
        private int h; //center of control

        private System.Timers.Timer _timer;
        private int _timer_interval = 100;

        public Gauge() : base()
        {
            //Designer Support
            this.SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            this.SetStyle(ControlStyles.OptimizedDoubleBuffer, true);
            this.SetStyle(ControlStyles.ResizeRedraw, true);

            //Animation
            _angle0 = 240;
            _angle = _angle0;

            // 240 degrees of sweep over 100 units gives 2.4 degrees per unit, so value 75 maps to
            // 75 * 2.4 + 240 = 420, which wraps to 60.
            _step = 240f / _maxValue;

            //Graphics
            _img_bg = Properties.Resources.cadran;
            _img_capac = Properties.Resources.capac;
            _img_ac = Properties.Resources.ac;
            _img_ac_shadow = Properties.Resources.ac_shadow;

            // Cached length for the needle; replacing Image_Ac leaves it as it is, and it changes
            // only through Image_Ac_Height.
            _ac_height = _img_ac.Height;

            _timer = new System.Timers.Timer();
            _timer.Interval = _timer_interval;
            // Ticks run on the UI thread, as paints do, once the control has a handle.
            _timer.SynchronizingObject = this;
            _timer.Elapsed += new System.Timers.ElapsedEventHandler(_timer_Elapsed);
        }

        /// <summary>
        /// Relies on g and tempBMP from OnResize, and on g starting each paint with an identity
        /// transform.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            // ------------------
            // 0 - calculations

            
            g.SmoothingMode = SmoothingMode.AntiAlias;

            // ---------------------
            // 1 - draw background
            g.DrawImage(this._img_bg, 0, 0, this.Width, this.Height);

            // -------------------------------------
            // 2 - draw animated needle
            w = this.Width / 2 + _offsetX;
            h = this.Height / 2 + _offsetY;
            g.TranslateTransform(w, h);
            // The needle image hangs from the pivot along +y, so a rotation of _angle - 180 swings
            // it to the current angle.
            g.RotateTransform(_angle - 180);

            // The shadow shift is picked per 30-degree band of _angle, e.g. 120 falls in the
            // 120-150 band and gives (2, -1). The -2, -2 default survives only when _angle is
            // outside 0 to 360, which a negative Value can produce.
            int offsetx_sh = -2;
            int offsety_sh = -2;
            if (_angle < 30)
            {
                offsetx_sh = 1;
                offsety_sh = 1;
            }
            if (_angle >= 30 && _angle < 60)
            {
                offsetx_sh = 2;
                offsety_sh = 1;
            }
            if (_angle >= 60 && _angle < 90)
            {
                offsetx_sh = 3;
                offsety_sh = -1;
            }
            if (_angle >= 90 && _angle < 120)
            {
                offsetx_sh = 2;
                offsety_sh = -1;
            }
            if (_angle >= 120 && _angle < 150)
            {
                offsetx_sh = 2;
                offsety_sh = -1;
            }
            if (_angle >= 150 && _angle < 180)
            {
                offsetx_sh = 0;
                offsety_sh = 0;
            }
            if (_angle >= 180 && _angle < 210)
            {
                offsetx_sh = 0;
                offsety_sh = 0;
            }
            if (_angle >= 210 && _angle < 240)
            {
                offsetx_sh = 0;
                offsety_sh = 0;
            }
            if (_angle >= 240 && _angle < 270)
            {
                offsetx_sh = -3;
                offsety_sh = 1;
            }
            if (_angle >= 270 && _angle < 300)
            {
                offsetx_sh = -2;
                offsety_sh = 1;
            }
            if (_angle >= 300 && _angle < 330)
            {
                offsetx_sh = -1;
                offsety_sh = 1;
            }
            if (_angle >= 330 && _angle < 360)
            {
                offsetx_sh = 1;
                offsety_sh = 1;
            }
            
            // Centers the needle horizontally on the pivot; an odd image width is drawn one pixel
            // narrower.
            int wd2 = _img_ac.Width / 2;
            if (_showShadow)
            {
                // The shift is subtracted and applied in the rotated frame, so it turns with the
                // needle.
                g.DrawImage(_img_ac_shadow, -wd2 - offsetx_sh, 0 - offsety_sh, 2 * wd2, _ac_height); // draw shadow for needle
            }
            g.DrawImage(_img_ac, -wd2, 0, 2 * wd2, _ac_height); // draw needle
            
            // ---------------------------------------------------------
            // 3 - draw center of gauge - reset graphics state before
            g.ResetTransform();
            g.TranslateTransform(w, h);
            int wd = _img_capac.Width / 2;
            g.DrawImageUnscaled(_img_capac, -wd, -wd, 2 * wd, 2 * wd);
            // g outlives this paint, so without this reset the next paint's translate and rotate
            // would pile onto these.
            g.ResetTransform();
            

            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
            // The buffer is client-sized, so it is copied 1:1 at the origin.
            e.Graphics.DrawImage(tempBMP, 0, 0);            
        }

        public Image screenshot() // return a image of control
        {
            // Returns the back-buffer bitmap itself, which the next paint redraws and a resize
            // releases.
            return tempBMP;
        }

        public int Value
        {
            get { return _value; }
            set
            {
                // Only the top is clamped; values below zero pass through unchanged.
                if (value > _maxValue)
                {
                    _value = _maxValue;
                }
                else
                {
                    _value = value;
                }

                if (_isSpring)
                {
                    if (_value_old > _value)
                    {
                        // A bigger jump gives a shorter tick: a gap of 10 gives 100 / 10 + 1 = 11
                        // ms, and a gap over 100 gives 1 ms.
                        _timer.Interval = _timer_interval / (_value_old - _value) + 1;
                    }
                    if (_value_old < _value)
                    {
                        _timer.Interval = _timer_interval / (_value - _value_old) + 1;
                    }
                    if (_value_old == _value)
                    {
                        _timer.Interval = _timer_interval;
                    }
                    _timer.Enabled = true; //Start timer                    
                }
                else
                {
                    // Keeping the shown value in step means a later switch to spring mode starts
                    // from where the needle really is.
                    _value_old = _value;
                    _angle = _value * _step + _angle0;
                    if (_angle >= 360)
                    {
                        _angle -= 360;
                    }
                    this.Invalidate();
                }
            }
        }

        /// <summary>
        /// True while a spring animation is still running.
        /// </summary>
        public bool isBusy
        {
            get { return _timer.Enabled; }
        }

        private Bitmap tempBMP;
        private Graphics g;
        protected override void OnResize(System.EventArgs eventargs)
        {
            base.OnResize(eventargs);
            // Painting draws into this bitmap through g and then copies it to the screen, so both
            // must exist before the first paint. They are at least 1 x 1, as a Bitmap can't be
            // empty, and the previous pair is released.
            if (g != null)
            {
                g.Dispose();
                tempBMP.Dispose();
            }
            // g and tempBMP are paired; each pair is recreated and released together.
            tempBMP = new Bitmap(Math.Max(1, this.ClientSize.Width), Math.Max(1, this.ClientSize.Height));
            g = Graphics.FromImage(tempBMP);
            this.Invalidate();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                // Disposed before base so that no further ticks invalidate a disposed control.
                _timer.Dispose();
                if (g != null)
                {
                    g.Dispose();
                    tempBMP.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        private void _timer_Elapsed(object sender, System.Timers.ElapsedEventArgs e)
        {
            // The timer stops on the first tick after the values meet, not on the tick that
            // reaches the target.
            if (_value_old == _value)
            {
                _timer.Enabled = false;
                return;
            }

            if (_value_old < _value)
            {
                // Upward moves step by 3 and then by 2 or 1 to land exactly, e.g. 10 toward 15
                // goes 13, then 15. Downward moves always step by 1, so with the same interval a
                // fall takes longer than a rise.
                if (_value_old + 3 <= _value)
                {
                    _value_old += 3;
                }
                else
                {
                    if (_value_old + 2 <= _value)
                    {
                        _value_old += 2;
                    }
                    else
                    {
                        if (_value_old + 1 <= _value)
                        {
                            _value_old += 1;
                        }
                    }
                }
            }
            else
            {
                _value_old--;
            }            

            // Uses the shown value rather than the target, so the needle passes through each
            // intermediate angle.
            _angle = _value_old * _step + _angle0;
            if (_angle >= 360)
            {
                _angle -= 360;
            }

            this.Invalidate();
        }

        // Properties
        public Image Image_Background
        {
            get { return _img_bg; }
            // Each image setter only stores the image and repaints; the new image is used from the
            // next paint on.
            set { _img_bg = value;
                this.Invalidate();
            }
        }

        public Image Image_Ac
        {
            get { return _img_ac; }
            set { _img_ac = value;
                this.Invalidate();
            }
        }

        public Image Image_Ac_Shadow
        {
            get { return _img_ac_shadow; }
            set { _img_ac_shadow = value;
                this.Invalidate();
            }
        }

        public Image Image_Capac
        {
            get { return _img_capac; }
            set { _img_capac = value;
                this.Invalidate();
            }
        }

        /// <summary>
        /// Sets the drawn needle length; the needle image is stretched to it.
        /// </summary>
        public int Image_Ac_Height
        {
            get { return _ac_height; }
            set { _ac_height = value;
                this.Invalidate();
            }
        }

        public bool isSpring
        {
            get { return _isSpring; }
            // Affects only later Value sets; a run already in progress keeps ticking to its end,
            // because the tick handler does not check this flag.
            set { _isSpring = value; }
        }

        /// <summary>
        /// Shifts the pivot away from the control's center for both the needle and the cap.
        /// </summary>
        public Point SetOffset
        {
            get { return new Point(_offsetX, _offsetY); }
            set { 
                _offsetX = value.X;
                _offsetY = value.Y;
                this.Invalidate();
            }
        }

        public float SetStartAngle
        {
            get { return _angle0; }
            set {
                // _angle is not recomputed here, so the needle moves to the new start only on the
                // next Value set or tick.
                _angle0 = value;
                this.Invalidate();
            }
        }

    }
}
