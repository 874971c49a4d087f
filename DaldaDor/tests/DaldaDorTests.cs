/*
 * Tests the speed test window, the clsTestSpeed download, StatArrayList statistics, CoolChart
 * history and stats, and the Gauge. LocalServer serves a fixed-size body over HttpListener on
 * loopback, so downloads are real but local. UiThread queues every test body onto one STA thread.
 * PumpUntil then keeps that thread's messages and timers running until a condition holds. Tests
 * are not run in parallel.
 */
using System;
using System.Collections;
using System.Collections.Concurrent;
using System.Drawing;
using System.IO;
using System.Net;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;
using System.Windows.Forms;
using DaldaDor;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// Serves a body of the given size on 127.0.0.1, in chunks with a pause after each.
/// </summary>
class LocalServer : IDisposable
{
    HttpListener listener = new HttpListener();
    public string Url;

    public LocalServer(int size, int chunk, int pauseMs)
    {
        // The URL and the listener prefix use the same randomly picked port.
        int port = new Random().Next(20000, 40000);
        Url = "http://127.0.0.1:" + port + "/file.bin";
        listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
        listener.Start();
        new Thread(() =>
        {
            try
            {
                // Only the first request is answered, since GetContext is called once.
                var context = listener.GetContext();
                // The length is set before any body is written, so the response is sent with a
                // fixed length rather than chunked.
                context.Response.ContentLength64 = size;
                var buffer = new byte[chunk];
                // For 300 KB in 32 KB chunks this writes 10 times, and the last write is 300 − 288
                // = 12 KB.
                for (int sent = 0; sent < size; sent += chunk)
                {
                    context.Response.OutputStream.Write(buffer, 0, Math.Min(chunk, size - sent));
                    context.Response.OutputStream.Flush();
                    // The pause follows every chunk. For example, 2 MB in 64 KB chunks at 30 ms is
                    // 32 chunks, or about 960 ms.
                    Thread.Sleep(pauseMs);
                }
                context.Response.Close();
            }
            catch (Exception) { }
        }) { IsBackground = true }.Start();
    }

    public void Dispose() { listener.Close(); }

    public static void PumpUntil(Func<bool> done)
    {
        var until = DateTime.Now.AddSeconds(30);
        // DoEvents runs the posted WebClient events and the WinForms timers on this thread. After
        // 30 s the assertion fails with "timed out".
        while (!done() && DateTime.Now < until) { Application.DoEvents(); Thread.Sleep(5); }
        Assert.True(done(), "timed out");
    }
}

/// <summary>
/// Runs test bodies one after another on a single thread of their own, as the program runs on its
/// one UI thread. Mono's WindowsFormsSynchronizationContext posts through one control that it makes
/// on the first thread that creates a control; xunit runs tests on whatever thread it has, so
/// WebClient's events would go to a thread that nobody pumps any more.
/// </summary>
static class UiThread
{
    static readonly BlockingCollection<Action> work = new BlockingCollection<Action>();

    static UiThread()
    {
        // The thread runs queued bodies one at a time for the life of the process.
        var thread = new Thread(() => { foreach (var body in work.GetConsumingEnumerable()) body(); }) { IsBackground = true };
        thread.SetApartmentState(ApartmentState.STA);
        thread.Start();
    }

    public static void Run(Action body)
    {
        Exception error = null;
        using (var done = new ManualResetEventSlim())
        {
            // done is set even when the body throws, so the waiting caller is always released.
            work.Add(() => { try { body(); } catch (Exception ex) { error = ex; } done.Set(); });
            done.Wait();
        }
        // The body's exception is rethrown on the caller's thread with its original stack trace,
        // so xunit reports the real failure.
        if (error != null) ExceptionDispatchInfo.Capture(error).Throw();
    }
}

public class SpeedTestWindowTests
{
    [Fact]
    public void RunCompletesAndTurnsTheChartToItsStatistics()
    {
        UiThread.Run(() =>
        {
            // 2 MB at 64 KB per 30 ms lasts long enough to produce several OnTimer readings.
            using (var server = new LocalServer(2 * 1024 * 1024, 64 * 1024, 30))
            using (var window = new SpeedTestWindow(server.Url))
            {
                // Show raises Load, which starts the test.
                window.Show();
                // The result text is set only in OnCompleted, so a non-empty text marks the end of
                // the run.
                LocalServer.PumpUntil(() => window.result.Text != "");
                Assert.True(window.chart.Count > 1);
                // The statistics are expected to cover every reading the chart holds.
                Assert.Equal(window.chart.Count, window.chart.ChartStats().nCount);
                Assert.Contains("KB/s", window.result.Text);
            }
        });
    }

    [Fact]
    public void MalformedUrlFailsWithTheTestMessage()
    {
        UiThread.Run(() =>
        {
            // Assert.Throws needs the exact type Exception, not a subclass.
            var ex = Assert.Throws<Exception>(() => new SpeedTestWindow("not a url"));
            Assert.Equal("Error creating test.", ex.Message);
        });
    }
}

public class clsTestSpeedTests
{
    [Fact]
    public void DownloadEndsWithProgress100AndAllKilobytes()
    {
        UiThread.Run(() =>
        {
            const int size = 300 * 1024;
            using (var server = new LocalServer(size, 32 * 1024, 5))
            {
                var test = new clsTestSpeed(server.Url, Path.GetTempFileName());
                bool completed = false;
                test.OnCompleted += t => completed = true;
                test.Start();
                LocalServer.PumpUntil(() => completed);
                Assert.Equal(100, test.Progress);
                // 300 × 1024 bytes are expected to be reported as exactly 300 kilobytes.
                Assert.Equal(size / 1024, test.KiloBytesReceived);
            }
        });
    }

    [Fact]
    public void StopEndsASlowDownloadEarly()
    {
        UiThread.Run(() =>
        {
            // 1 MB at 16 KB per 100 ms takes about 6.4 s, which leaves time to stop the download
            // partway through.
            using (var server = new LocalServer(1024 * 1024, 16 * 1024, 100))
            {
                var test = new clsTestSpeed(server.Url, Path.GetTempFileName());
                bool completed = false;
                test.OnCompleted += t => completed = true;
                test.Start();
                LocalServer.PumpUntil(() => test.KiloBytesReceived > 0);
                test.Stop();
                // OnCompleted is expected to fire after Stop as well.
                LocalServer.PumpUntil(() => completed);
                Assert.True(test.KiloBytesReceived < 1024);
            }
        });
    }
}

public class StatArrayListTests
{
    static ArrayList List(params int[] values) { return new ArrayList(values); }

    [Fact]
    public void IntervalsAndClamping()
    {
        // A range of 110 over 4 intervals is expected to give size 28, which is above 110 / 4 =
        // 27.5. Then 0 and 10 fall in fa[0] and 110 in fa[3].
        var s = new StatArrayList(List(0, 10, 110), 4);
        Assert.Equal(28, s.IntervalSize);
        Assert.Equal(new[] { 2, 0, 0, 1 }, s.fa);
        var exact = new StatArrayList(List(0, 100), 4);
        // The maximum lands exactly on the top edge here, and it is expected to be counted in the
        // last interval.
        Assert.Equal(1, exact.fa[3]);
    }

    [Fact]
    public void MinimZeroAnchorsTheFirstIntervalAndKeepsTheRealMinimum()
    {
        // With the zero anchor, 90 over 4 intervals gives size 23, and 50 lies in the third
        // interval, 46 to 68. Min keeps the real 50 while the statistics report 0.
        var s = new StatArrayList(List(50, 90), 4, true);
        Assert.Equal(23, s.IntervalSize);
        Assert.Equal(50, s.Min);
        Assert.Equal(0, s.GetStats().nMin);
        Assert.Equal(1, s.fa[2]);
    }

    [Fact]
    public void AllZeroAndEmptySeries()
    {
        var zeros = new StatArrayList(List(0, 0, 0), 4);
        // An all-zero series is expected to get an interval size of 1, not 0, with every value in
        // fa[0].
        Assert.Equal(1, zeros.IntervalSize);
        Assert.Equal(3, zeros.fa[0]);
        Assert.Equal(3, zeros.ZeroValues);

        // A constant series puts all its values in fa[0], whether the flag is false or left at its
        // default.
        Assert.Equal(2, new StatArrayList(List(5, 5), 4).fa[0]);
        Assert.Equal(2, new StatArrayList(List(5, 5), 4, false).fa[0]);

        // An empty series is expected to give zero counts and a zero median without throwing.
        var empty = new StatArrayList(new ArrayList(), 4).GetStats();
        Assert.Equal(0, empty.nCount);
        Assert.Equal(0, empty.MedianValue);
    }

    [Fact]
    public void GetStatsOnAKnownSeries()
    {
        // min 0, max 30, 3 intervals of 10: frequencies 2, 5, 3.
        var s = new StatArrayList(List(0, 5, 10, 12, 14, 16, 18, 25, 27, 30), 3).GetStats();
        // 16 matches 10 + (5 − 2) / 5 × 10, from the 2 values below the second interval and the 5
        // inside it.
        Assert.Equal(16, s.MedianValue);
        Assert.Equal(1, s.nModal);
        // 16 also matches 10 + 3 / (3 + 2) × 10, using the frequency steps 5 − 2 and 5 − 3 around
        // the modal interval.
        Assert.Equal(16, s.ModalValue);
        // The midpoints 5, 15 and 25, weighted 2, 5 and 3, give 160 / 10 = 16.
        Assert.Equal(16, s.PonderatedAverage);
        Assert.Equal(10, s.nCount);

        // An odd count: the 5th of 9 values lies in the second interval (frequencies 4, 5).
        var odd = new StatArrayList(List(0, 0, 0, 0, 200, 200, 200, 200, 200), 2).GetStats();
        Assert.Equal(1, odd.nMedian);
        // 120 matches 100 + (5 − 4) / 5 × 100.
        Assert.Equal(120, odd.MedianValue);
    }
}

public class CoolChartTests
{
    static bool StatsOn(CoolChart chart)
    {
        // _drawStats is private, so it is read by reflection to see whether the statistics view is
        // on.
        return (bool)typeof(CoolChart).GetField("_drawStats", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(chart);
    }

    [Fact]
    public void HistoryKeepsAtMostMaxHistoryValues()
    {
        UiThread.Run(() =>
        {
            var chart = new CoolChart();
            // The five oldest values, 0 to 4, are expected to be dropped, leaving 5 first.
            for (int i = 0; i < 2005; i++) chart.AddValueSilent(i);
            Assert.Equal(2000, chart.Count);
            Assert.Equal(5, (int)chart.GetHistory[0]);
        });
    }

    [Fact]
    public void HistoryCleanFirstsDropsLeadingZerosAndTheFirstReading()
    {
        UiThread.Run(() =>
        {
            var chart = new CoolChart();
            foreach (int v in new[] { 0, 0, 35, 400 }) chart.AddValue(v);
            // The two leading zeros and the first non-zero reading, 35, are expected to go.
            chart.HistoryCleanFirsts();
            Assert.Equal(new ArrayList { 400 }, chart.GetHistory);
            // AddValueNoHistory is expected to leave the history count unchanged.
            chart.AddValueNoHistory(7);
            Assert.Equal(1, chart.Count);
        });
    }

    [Fact]
    public void StatsViewNeedsTwoValues()
    {
        UiThread.Run(() =>
        {
            var chart = new CoolChart();
            chart.Size = new Size(400, 200);
            chart.AddValue(10);
            chart.DrawStats(true);
            // DrawToBitmap makes the chart paint, and painting decides whether the statistics view
            // actually turns on.
            chart.DrawToBitmap(new Bitmap(400, 200), new Rectangle(0, 0, 400, 200));
            Assert.False(StatsOn(chart));

            chart.AddValue(20);
            chart.DrawStats(true);
            chart.DrawToBitmap(new Bitmap(400, 200), new Rectangle(0, 0, 400, 200));
            Assert.True(StatsOn(chart));
            Assert.NotNull(chart.screenshotStats());

            // Minimised, then shown at another size: the bars are drawn again for the new layout.
            chart.Size = Size.Empty;
            chart.Size = new Size(300, 150);
            chart.DrawToBitmap(new Bitmap(300, 150), new Rectangle(0, 0, 300, 150));
            Assert.Equal(new Size(300, 150), chart.screenshotStats().Size);
        });
    }

    [Fact]
    public void RunStatsReportsProgressFrom0To100()
    {
        UiThread.Run(() =>
        {
            var chart = new CoolChart();
            chart.Size = new Size(400, 200);
            for (int i = 1; i <= 5; i++) chart.AddValue(i);
            var progress = new ArrayList();
            chart.OnStatsProgress += p => progress.Add(p);
            chart.RunStats();
            // Five values are expected to give five reports, from 0 to 100 in steps of 25.
            Assert.Equal(new ArrayList { 0, 25, 50, 75, 100 }, progress);
        });
    }
}

public class GaugeTests
{
    [Fact]
    public void ValueAboveTheMaximumIsClamped()
    {
        UiThread.Run(() =>
        {
            var gauge = new Gauge();
            // 250 is above the maximum of 100, so it is clamped.
            gauge.Value = 250;
            Assert.Equal(100, gauge.Value);
        });
    }

    [Fact]
    public void SpringAnimationRunsUntilTheNeedleArrives()
    {
        UiThread.Run(() =>
        {
            using (var form = new Form())
            {
                var gauge = new Gauge();
                gauge.Size = new Size(200, 200);
                // The gauge is put on a shown form so that it has a handle, because its timer
                // ticks are routed through the control.
                form.Controls.Add(gauge);
                form.Show();
                int uiThread = Thread.CurrentThread.ManagedThreadId, otherThreads = 0;
                // This counts invalidations raised off the UI thread, and the test expects none.
                gauge.Invalidated += delegate { if (Thread.CurrentThread.ManagedThreadId != uiThread) otherThreads++; };
                gauge.isSpring = true;
                // From 0, a target of 30 sets the interval to 100 / 30 + 1 = 4 ms and climbs 3
                // units per tick, which takes 10 ticks.
                gauge.Value = 30;
                Assert.True(gauge.isBusy);
                LocalServer.PumpUntil(() => !gauge.isBusy);
                Assert.Equal(0, otherThreads);

                // A minimised form leaves its gauge with no client area.
                gauge.Size = Size.Empty;
                // From 30, a target of 10 sets the interval to 100 / 20 + 1 = 6 ms and falls 1
                // unit per tick, which takes 20 ticks drawn into the 1 × 1 back buffer.
                gauge.Value = 10;
                LocalServer.PumpUntil(() => !gauge.isBusy);
            }
        });
    }
}
