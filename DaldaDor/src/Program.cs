/*
 * Builds a window that runs one download speed test against the URL given as the first
 * command-line argument and shows the results as they arrive. clsTestSpeed downloads into a
 * temporary file. Each OnTimer event passes the latest interval speed to the gauge and the chart.
 * OnCompleted writes the summary, turns the chart to its statistics view and deletes the temporary
 * file. Main shows any exception from building the window in a message box and exits without
 * running it.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace DaldaDor
{
    /// <summary>
    /// Download speed test window: the gauge shows the interval speed in Mbit/s, the chart adds it
    /// in kbps, and at the end a label under the chart shows the average speed and the chart its statistics bars.
    /// </summary>
    public class SpeedTestWindow : Form
    {
        internal Gauge gauge;
        internal CoolChart chart;
        internal BandwidthGraph graph;
        internal clsTestSpeed test;
        internal Label result;
        private string _destination;

        public SpeedTestWindow(string downloadURL)
        {
            Text = "Speed test";
            ClientSize = new Size(640, 290);

            gauge = new Gauge();
            gauge.SetBounds(10, 10, 200, 200);
            chart = new CoolChart();
            chart.SetBounds(220, 10, 410, 200);
            graph = new BandwidthGraph();
            graph.SetBounds(10, 220, 620, 60);
            Controls.Add(gauge);
            Controls.Add(chart);
            Controls.Add(graph);
            result = new Label();
            result.Dock = DockStyle.Fill;
            result.TextAlign = ContentAlignment.MiddleCenter;
            graph.Controls.Add(result);

            // GetTempFileName creates the file on disk, so it exists before the download starts.
            _destination = Path.GetTempFileName();
            test = new clsTestSpeed(downloadURL, _destination);
            test.OnTimer += test_OnTimer;
            test.OnCompleted += test_OnCompleted;
            // The download starts only when the form loads, so a window that is built but never
            // shown downloads nothing.
            Load += delegate { test.Start(); };
        }

        private void test_OnTimer(clsTestSpeed obj)
        {
            // Both casts truncate, so a reading of 1500 gives the gauge 12 and the chart 12000.
            // The gauge clamps anything from 12500 up to its maximum of 100.
            gauge.Value = (int)(obj.SpeedInstantReal * 8 / 1000);
            chart.AddValue((int)(obj.SpeedInstantReal * 8));
        }

        private void test_OnCompleted(clsTestSpeed obj)
        {
            result.Text = "Average speed: " + obj.Speed + " KB/s (" + obj.Speed * 8 + " kbps)";
            chart.DrawStats(true);
            File.Delete(_destination);
        }

        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            SpeedTestWindow window;
            try
            {
                // The tests show that a malformed URL makes the constructor throw, and Main
                // reports that instead of opening the window.
                window = new SpeedTestWindow(args.Length > 0 ? args[0] : "");
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Speed test");
                return;
            }
            Application.Run(window);
        }
    }
}
