// Stand-in for AForge.Video (AForge.NET is not served here): the video source contract that the
// camera stand-in, VideoSourcePlayer and the program use.
using System;
using System.Drawing;

namespace AForge.Video
{
    public delegate void NewFrameEventHandler(object sender, NewFrameEventArgs eventArgs);

    public class NewFrameEventArgs : EventArgs
    {
        public NewFrameEventArgs(Bitmap frame) { Frame = frame; }
        public Bitmap Frame { get; }
    }

    public interface IVideoSource
    {
        event NewFrameEventHandler NewFrame;
        string Source { get; }
        bool IsRunning { get; }
        void Start();
        void SignalToStop();
        void Stop();
    }
}
