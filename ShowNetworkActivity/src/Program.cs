using System;
using System.Drawing;
using System.Net.NetworkInformation;
using System.Windows.Forms;

namespace ShowNetworkActivity
{
    /// <summary>
    /// One window: a CoolPanel holding a SimpleChart that shows the received (first series) and
    /// sent (second series) kbps of this machine, sampled once a second.
    /// </summary>
    public class ActivityWindow : Form
    {
        internal CoolPanel panel;
        internal SimpleChart chart;
        internal Timer timer;
        private long _lastReceived, _lastSent;

        public ActivityWindow()
        {
            Text = "Network Activity";
            ClientSize = new Size(420, 200);

            panel = new CoolPanel();
            panel.Dock = DockStyle.Fill;
            panel.SetText = "Received / Sent (kbps)";
            Controls.Add(panel);

            chart = new SimpleChart();
            chart.SetBounds(panel.BorderWidth + 4, panel.SetHeaderHeight + 4,
                ClientSize.Width - 2 * (panel.BorderWidth + 4), ClientSize.Height - panel.SetHeaderHeight - 2 * (panel.BorderWidth + 4));
            chart.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            panel.Controls.Add(chart);

            ReadCounters(out _lastReceived, out _lastSent);
            timer = new Timer();
            timer.Interval = 1000;
            timer.Tick += delegate { TakeSample(); };
            timer.Start();
        }

        private static void ReadCounters(out long received, out long sent)
        {
            received = 0;
            sent = 0;
            foreach (NetworkInterface nic in NetworkInterface.GetAllNetworkInterfaces())
            {
                IPv4InterfaceStatistics stats = nic.GetIPv4Statistics();
                received += stats.BytesReceived;
                sent += stats.BytesSent;
            }
        }

        /// <summary>
        /// Adds the bytes counted since the last sample as kilobits per second (one sample a
        /// second) and repaints the chart.
        /// </summary>
        internal void TakeSample()
        {
            long received, sent;
            ReadCounters(out received, out sent);
            chart.AddValuePair((int)((received - _lastReceived) * 8 / 1024), (int)((sent - _lastSent) * 8 / 1024));
            _lastReceived = received;
            _lastSent = sent;
            chart.Invalidate();
        }

        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(new ActivityWindow());
        }
    }
}
