/*
 * Times an asynchronous file download with WebClient and reports speeds in KB per second. Start
 * resets the counters and both stopwatches, then begins the download and a UI timer. Progress
 * events update the KB received and, at each new whole percent, an average speed since Start, then
 * raise OnProgress. Each timer tick measures the speed since the previous tick and raises OnTimer.
 * Completion stops the stopwatches and timer, fixes the average speed and raises OnCompleted.
 * Every event passes the object itself, so handlers read its properties.
 */
using System;
using System.Net;
using System.Windows.Forms;
using System.Diagnostics;
using System.ComponentModel;

namespace DaldaDor
{
    class clsTestSpeed
    {
        public delegate void ActivityEventHandler(clsTestSpeed obj);
        public event ActivityEventHandler OnProgress;
        public event ActivityEventHandler OnCompleted;
        public event ActivityEventHandler OnTimer;
        private WebClient _w;
        private Uri _uri;
        private string _local;
        private System.Windows.Forms.Timer _timer;
        /// <summary>
        /// _sw runs from Start onward, while _swi is restarted on each tick to time one interval.
        /// </summary>
        private Stopwatch _sw, _swi;
        /// <summary>
        /// All counts are in KB, from integer division by 1024.
        /// </summary>
        private long _kb_rcv, _kb_total, _kb0;
        private long _avg_speed, _instant_speed, _instant_speed2;
        private TimeSpan _duration, _duration_start, _di;
        private int _progress;

        /// <summary>
        /// Creates a new speed test object based on WebClient 
        /// </summary>
        /// <param name="downloadURL">URL to download</param>
        /// <param name="destinationFile">Local file the download is written to</param>
        public clsTestSpeed(string downloadURL, string destinationFile)
        {
            // Any failure in setup, such as a URL that Uri can't parse, comes out as one generic
            // exception.
            try
            {
                _w = new WebClient();
                _uri = new Uri(downloadURL);
                _local = destinationFile;
                _sw = new Stopwatch();
                _swi = new Stopwatch();
                _w.DownloadProgressChanged += new DownloadProgressChangedEventHandler(w_Progress);
                _w.DownloadFileCompleted += new AsyncCompletedEventHandler(w_Completed);
                _timer = new System.Windows.Forms.Timer();
                _timer.Interval = 100;
                _timer.Tick += new EventHandler(_timer_Tick);
            }
            catch
            {
                throw new Exception("Error creating test.");
            }
        }

        /// <summary>
        /// Starts the test
        /// </summary>
        public void Start()
        {
            // Waits, while still pumping UI messages, until any earlier download has finished.
            while (_w.IsBusy)
            {
                Application.DoEvents();
            }
            try
            {
                _progress = 0;
                _kb_rcv = 0;
                _kb_total = 0;
                _kb0 = 0;
                _duration_start = TimeSpan.Zero;
                // The stopwatches restart here, so all durations are measured from this Start.
                _sw.Reset();
                _swi.Reset();
                _sw.Start();
                _swi.Start();
                _w.DownloadFileAsync(_uri, _local);
                _timer.Start();
            }
            catch (Exception ex)
            {
                // A download that can't start ends at once, with its error, as a failed one does.
                _duration = _sw.Elapsed;
                w_Completed(_w, new AsyncCompletedEventArgs(ex, false, null));
            }
        }

        /// <summary>
        /// Abort the test
        /// </summary>
        public void Stop()
        {
            _w.CancelAsync();
        }

        private void w_Progress(object sender, DownloadProgressChangedEventArgs e)
        {
            // The first progress event fixes the total size and the moment data began arriving.
            // If the server sends no length, TotalBytesToReceive is -1, which divides to 0.
            if (_duration_start == TimeSpan.Zero)
            {
                _kb_total = e.TotalBytesToReceive / 1024;
                _duration_start = _sw.Elapsed;
            }
            _kb_rcv = e.BytesReceived / 1024;
            _duration = _sw.Elapsed;
            //instant speed is not updated very frequently
            if (e.ProgressPercentage > _progress)
            {
                _progress = e.ProgressPercentage;
                _instant_speed =(long)(_kb_rcv / _duration.TotalSeconds);
                if (OnProgress != null)
                {
                    OnProgress(this);
                }
            }
        }

        private void w_Completed(object sender, AsyncCompletedEventArgs e)
        {
            _sw.Stop();
            _swi.Stop();
            _timer.Stop();
            // A finished download uses the full size over the elapsed time: 10240 KB in 8 s gives
            // 1280. A cancelled or failed one uses only the KB received.
            _avg_speed =(long)( _kb_total / _duration.TotalSeconds);
            if (e.Cancelled)
            {
                _avg_speed = (long)(_kb_rcv / _duration.TotalSeconds);
            }
            if (e.Error != null)
            {
                _avg_speed = (long)(_kb_rcv / _duration.TotalSeconds);
            }
            if (OnCompleted != null)
            {
                OnCompleted(this);
            }
        }

        private void _timer_Tick(object sender, EventArgs e)
        {
            // Once the download reaches 100 percent, the timer stops itself.
            if(_progress==100)
            {
                _timer.Stop();
                return;
            }
            _duration = _sw.Elapsed;
            _di = _swi.Elapsed;
            // Speed over the last interval: 30 KB more in 0.1 s gives 300. The KB mark and the
            // interval stopwatch then restart for the next tick.
            _instant_speed2 = (long)((_kb_rcv - _kb0) / _di.TotalSeconds);
            _kb0 = _kb_rcv;
            _swi.Reset();
            _swi.Start();
            if(OnTimer!=null)
            {
                OnTimer(this);
            }
        }

        public long Speed
        {
            get{return _avg_speed;}
        }

        public long SpeedInstant
        {
            get { return _instant_speed; }
        }

        public long SpeedInstantReal
        {
            get { return _instant_speed2; }
        }

        public TimeSpan Duration
        {
            get{return _duration;}
        }

        /// <summary>
        /// The time from Start to the first progress event.
        /// </summary>
        public TimeSpan DurationStart
        {
            get{return _duration_start;}
        }

        public int Progress
        {
            get { return _progress; }
        }

        public long TotalKiloBytesToReceive
        {
            get { return _kb_total; }
        }

        public long KiloBytesReceived
        {
            get{return _kb_rcv;}
        }

        public bool isBusy
        {
            get
            {
                return _w.IsBusy;
            }
        }

        /// <summary>
        /// Milliseconds between interval measurements, 100 unless changed.
        /// </summary>
        public int TimerInterval
        {
            get
            {
                return _timer.Interval;
            }
            set
            {
                _timer.Interval = value;
            }
        }
    }
}
