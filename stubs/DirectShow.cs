// Stand-in for AForge.Video.DirectShow. Cameras are a device, so there is no DirectShow here: the
// environment variable AFORGE_STUB_CAMERAS (0 to 9, default 2) sets how many generated cameras
// are listed. Each one draws its number and a frame counter on every frame.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Threading;
using System.Windows.Forms;
using AForge.Video;

namespace AForge.Video.DirectShow
{
    public static class FilterCategory
    {
        public static readonly Guid VideoInputDevice = new Guid("860BB310-5D01-11D0-BD3B-00A0C911CE86");
    }

    public class FilterInfo
    {
        public FilterInfo(string name, string monikerString) { Name = name; MonikerString = monikerString; }
        public string Name { get; }
        public string MonikerString { get; }
    }

    public class FilterInfoCollection : List<FilterInfo>
    {
        public const string CountVariable = "AFORGE_STUB_CAMERAS";
        internal const string MonikerPrefix = "@device:stub:cam";

        public FilterInfoCollection(Guid category)
        {
            if (category != FilterCategory.VideoInputDevice) return;
            int count;
            if (!int.TryParse(Environment.GetEnvironmentVariable(CountVariable), out count)) count = 2;
            count = Math.Max(0, Math.Min(9, count));
            for (int i = 1; i <= count; i++)
                Add(new FilterInfo("Stub Camera " + i, MonikerPrefix + i));
        }
    }

    public class VideoCapabilities
    {
        internal VideoCapabilities(int width, int height, int bitCount, int averageFrameRate, int maximumFrameRate)
        {
            FrameSize = new Size(width, height);
            BitCount = bitCount;
            AverageFrameRate = averageFrameRate;
            MaximumFrameRate = maximumFrameRate;
        }
        public Size FrameSize { get; }
        public int BitCount { get; }
        public int AverageFrameRate { get; }
        public int MaximumFrameRate { get; }
    }

    public enum CameraControlProperty { Pan = 0, Tilt, Roll, Zoom, Exposure, Iris, Focus }

    [Flags]
    public enum CameraControlFlags { None = 0, Auto = 1, Manual = 2 }

    public class VideoCaptureDevice : IVideoSource
    {
        struct Range { public int Min, Max, Step, Default; }

        // Controls the stand-in cameras have; the others answer False.
        static readonly Dictionary<CameraControlProperty, Range> ranges = new Dictionary<CameraControlProperty, Range>
        {
            { CameraControlProperty.Exposure, new Range { Min = -13, Max = -1, Step = 1, Default = -6 } },
            { CameraControlProperty.Focus, new Range { Min = 0, Max = 250, Step = 5, Default = 30 } },
            { CameraControlProperty.Pan, new Range { Min = -180, Max = 180, Step = 1, Default = 0 } },
            { CameraControlProperty.Zoom, new Range { Min = 100, Max = 400, Step = 10, Default = 100 } },
        };
        // Values set on a camera, kept per moniker for later objects of the same camera.
        static readonly Dictionary<string, int> values = new Dictionary<string, int>();

        readonly int number;
        Thread thread;
        ManualResetEvent stopEvent;
        VideoCapabilities resolution;

        public event NewFrameEventHandler NewFrame;

        public VideoCaptureDevice(string deviceMoniker)
        {
            Source = deviceMoniker;
            int.TryParse(deviceMoniker.Replace(FilterInfoCollection.MonikerPrefix, ""), out number);
            // 320x240 and 640x480 are on every camera; odd and even cameras differ in the third.
            VideoCapabilities = new[]
            {
                new VideoCapabilities(320, 240, 24, 30, 60),
                new VideoCapabilities(640, 480, 24, 30, 30),
                number % 2 == 1 ? new VideoCapabilities(1280, 720, 24, 15, 15) : new VideoCapabilities(800, 600, 24, 20, 20),
            };
        }

        public string Source { get; }
        public VideoCapabilities[] VideoCapabilities { get; }
        public VideoCapabilities VideoResolution
        {
            get { return resolution ?? VideoCapabilities[0]; }
            set { resolution = value; }
        }

        public bool IsRunning { get { return thread != null && thread.IsAlive; } }

        public void Start()
        {
            if (IsRunning) return;
            stopEvent = new ManualResetEvent(false);
            // Like a device, the resolution is taken at start; a later change waits for the next start.
            var stopped = stopEvent;
            var mode = VideoResolution;
            thread = new Thread(() => Capture(stopped, mode)) { IsBackground = true, Name = Source };
            thread.Start();
        }

        public void SignalToStop() { if (stopEvent != null) stopEvent.Set(); }

        public void WaitForStop() { if (thread != null) thread.Join(); }

        public void Stop() { SignalToStop(); WaitForStop(); }

        void Capture(ManualResetEvent stopped, VideoCapabilities mode)
        {
            long frameNo = 0;
            var clock = new System.Diagnostics.Stopwatch();
            // Shapes only: libgdiplus's text code is not safe on several threads at once under Mono.
            using (var mark = new SolidBrush(Color.White))
            {
                do
                {
                    clock.Restart();
                    var frame = new Bitmap(mode.FrameSize.Width, mode.FrameSize.Height, PixelFormat.Format24bppRgb);
                    using (var g = Graphics.FromImage(frame))
                    {
                        g.Clear(Color.FromArgb(40 * number % 256, (int)(frameNo * 4 % 256), 120));
                        // The camera's number as that many small squares, the frame counter as a moving block.
                        for (int i = 0; i < number; i++) g.FillRectangle(mark, 4 + i * 12, 4, 8, 8);
                        g.FillRectangle(mark, 4 + (int)(frameNo * 4 % Math.Max(1, mode.FrameSize.Width - 20)), 16, 12, 8);
                    }
                    frameNo++;
                    try
                    {
                        NewFrame?.Invoke(this, new NewFrameEventArgs(frame));
                    }
                    finally { frame.Dispose(); }
                    long wait = Math.Max(0, 1000 / Math.Max(1, mode.AverageFrameRate) - clock.ElapsedMilliseconds);
                    if (stopped.WaitOne((int)wait)) break;
                } while (true);
            }
        }

        public bool GetCameraPropertyRange(CameraControlProperty property, out int minValue, out int maxValue, out int stepSize, out int defaultValue, out CameraControlFlags controlFlags)
        {
            Range r;
            bool has = ranges.TryGetValue(property, out r);
            minValue = r.Min; maxValue = r.Max; stepSize = r.Step; defaultValue = r.Default;
            controlFlags = has ? CameraControlFlags.Manual : CameraControlFlags.None;
            return has;
        }

        public bool GetCameraProperty(CameraControlProperty property, out int value, out CameraControlFlags controlFlags)
        {
            Range r;
            bool has = ranges.TryGetValue(property, out r);
            lock (values)
                if (!values.TryGetValue(Source + "/" + property, out value)) value = r.Default;
            controlFlags = has ? CameraControlFlags.Manual : CameraControlFlags.None;
            return has;
        }

        public bool SetCameraProperty(CameraControlProperty property, int value, CameraControlFlags controlFlags)
        {
            Range r;
            if (!ranges.TryGetValue(property, out r) || value < r.Min || value > r.Max) return false;
            lock (values) values[Source + "/" + property] = value;
            return true;
        }
    }

    /// <summary>A small dialog listing the stand-in cameras by name.</summary>
    public class VideoCaptureDeviceForm : Form
    {
        readonly ListBox devicesList = new ListBox { Name = "devicesList", Dock = DockStyle.Top, Height = 120 };
        readonly FilterInfoCollection devices = new FilterInfoCollection(FilterCategory.VideoInputDevice);

        public VideoCaptureDeviceForm()
        {
            Text = "Open local video capture device";
            ClientSize = new Size(300, 170);
            var ok = new Button { Name = "okButton", Text = "OK", DialogResult = DialogResult.OK, Location = new Point(120, 135) };
            var cancel = new Button { Name = "cancelButton", Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(205, 135) };
            foreach (var device in devices) devicesList.Items.Add(device.Name);
            if (devicesList.Items.Count > 0) devicesList.SelectedIndex = 0;
            ok.Click += (s, e) =>
            {
                if (devicesList.SelectedIndex >= 0)
                    VideoDevice = new VideoCaptureDevice(devices[devicesList.SelectedIndex].MonikerString);
            };
            Controls.AddRange(new Control[] { devicesList, ok, cancel });
            AcceptButton = ok;
            CancelButton = cancel;
        }

        public VideoCaptureDevice VideoDevice { get; private set; }
    }
}
