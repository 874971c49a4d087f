/*
 * Tests the network activity window, SimpleChart and CoolPanel. The windows are never shown. Each
 * window test stops the sampling timer, so only explicit TakeSample calls add samples. The charts
 * are checked through their public scale values, or by reflection on private fields.
 */
using System;
using System.Drawing;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using ShowNetworkActivity;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class ActivityWindowTests
{
    [Fact]
    public void TrafficBetweenTwoTicksRaisesTheChartScale()
    {
        // 4 MB over loopback between two samples should lift the scale to at least 4 × 1024 × 1024
        // × 8 / 1024 = 32768 kbps.
        const int size = 4 * 1024 * 1024;
        using (var window = new ActivityWindow())
        {
            window.timer.Stop();
            var listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            // The reader drains every byte, so the sender's write can finish before the second
            // sample.
            var reader = new Thread(() =>
            {
                using (var client = listener.AcceptTcpClient())
                using (var stream = client.GetStream())
                {
                    var buffer = new byte[65536];
                    int total = 0, n;
                    while (total < size && (n = stream.Read(buffer, 0, buffer.Length)) > 0) total += n;
                }
            });
            reader.Start();
            // This first sample resets the byte baseline, so the second sample counts only the
            // transfer.
            window.TakeSample();
            using (var sender = new TcpClient())
            {
                sender.Connect(IPAddress.Loopback, ((IPEndPoint)listener.LocalEndpoint).Port);
                sender.GetStream().Write(new byte[size], 0, size);
            }
            // Join ensures the whole transfer is counted before sampling.
            reader.Join();
            listener.Stop();
            window.TakeSample();
            Assert.True(window.chart.MaxValue >= size * 8 / 1024, "MaxValue " + window.chart.MaxValue);
        }
    }

    [Fact]
    public void ANarrowOrMinimisedWindowKeepsCharting()
    {
        using (var window = new ActivityWindow())
        {
            window.timer.Stop();
            // The chart is anchored on all sides, so it shrinks with the window. The test checks
            // that a narrow window and an empty client area both still sample and draw without
            // throwing.
            foreach (var size in new[] { new Size(20, 60), Size.Empty })
            {
                window.ClientSize = size;
                window.TakeSample();
                window.chart.DrawToBitmap(new Bitmap(10, 10), new Rectangle(0, 0, 10, 10));
            }
        }
    }
}

public class SimpleChartTests
{
    static int Average(SimpleChart chart)
    {
        // _avgValue is private, so it is read by reflection.
        return (int)typeof(SimpleChart).GetField("_avgValue", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(chart);
    }

    [Fact]
    public void WindowKeepsTheLastSamplesAndTheScaleFollowsIt()
    {
        var chart = new SimpleChart();
        chart.AddValue(500);
        // 500 followed by 29 tens fills the window, and 500 still sets the scale.
        for (int i = 0; i < 29; i++) chart.AddValue(10);
        Assert.Equal(500, chart.MaxValue);
        // The 31st value pushes 500 out, so the scale follows the remaining tens.
        chart.AddValue(10);
        Assert.Equal(10, chart.MaxValue);
        Assert.Equal(10, chart.MinValue);

        var widening = new SimpleChart();
        // With the reset turned off, the maximum only widens, and 500 stays after it leaves the
        // window.
        widening.ResetMaxValueOnAdd = false;
        widening.AddValue(500);
        for (int i = 0; i < 30; i++) widening.AddValue(10);
        Assert.Equal(500, widening.MaxValue);
        Assert.Equal(-1, widening.MinValue);
    }

    [Fact]
    public void AverageCountsEmptySlots()
    {
        var chart = new SimpleChart();
        chart.AddValue(100);
        // A single 100 is expected to average to 2, with the empty slots counted as zeros.
        Assert.Equal(2, Average(chart));
    }

    [Fact]
    public void ClearAllResetsTheScaleAndClearScreenKeepsIt()
    {
        var chart = new SimpleChart();
        chart.AddValue(500);
        // ClearScreen is expected to keep the scale, while ClearAll resets it.
        chart.ClearScreen();
        Assert.Equal(500, chart.MaxValue);
        chart.ClearAll();
        Assert.Equal(7, chart.MaxValue);
    }

    [Fact]
    public void SelectionMovesLeftWithItsSampleAndFallsOff()
    {
        var chart = new SimpleChart();
        // Each added sample is expected to move the selection one slot left, until it falls off
        // below 0.
        chart.SelectedItem = 1;
        chart.AddValue(5);
        Assert.Equal(0, chart.SelectedItem);
        chart.AddValue(5);
        Assert.True(chart.SelectedItem < 0);
    }

    [Fact]
    public void AddValuePairWidensTheScaleWithTheSecondSeries()
    {
        var chart = new SimpleChart();
        // The second series alone, at 900, is expected to set the scale.
        chart.AddValuePair(20, 900);
        Assert.Equal(900, chart.MaxValue);
    }
}

public class CoolPanelTests
{
    [Fact]
    public void HeaderShowsColor1AndContentShowsColorBg()
    {
        var panel = new CoolPanel();
        panel.Size = new Size(200, 120);
        // An empty title keeps text pixels out of the sampled header point.
        panel.SetText = "";
        panel.Color1 = Color.Red;
        panel.Color2 = Color.Blue;
        panel.ColorBg = Color.Lime;
        panel.ColorBg2 = Color.Lime;
        using (var bmp = new Bitmap(200, 120))
        {
            panel.DrawToBitmap(bmp, new Rectangle(0, 0, 200, 120));
            Color header = bmp.GetPixel(100, 3);
            // The header is expected to be red-dominated near its top edge, from Color1, with
            // little blue from Color2.
            Assert.True(header.R > 200 && header.B < 40, "header " + header);
            // With both background colours lime, the content area is expected to be exactly lime.
            Assert.Equal(Color.Lime.ToArgb(), bmp.GetPixel(100, 80).ToArgb());
        }
    }
}
