// Stand-in for AForge.Video.VFW.AVIWriter, which wraps Windows' Video for Windows: writes a RIFF
// 'AVI ' file with one video stream of uncompressed 24-bit frames and an idx1 index.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace AForge.Video.VFW
{
    public class AVIWriter
    {
        FileStream file;
        BinaryWriter writer;
        int width, height, frameBytes, stride;
        long moviListPos, avihPos, strhPos;
        readonly List<long> frameOffsets = new List<long>();
        readonly object sync = new object();

        /// <summary>Frames per second; takes effect at the next Open.</summary>
        public int FrameRate { get; set; } = 25;

        public void Open(string fileName, int width, int height)
        {
            if (width <= 0 || height <= 0) throw new ArgumentException("Invalid frame size.");
            lock (sync)
            {
                Close();
                this.width = width;
                this.height = height;
                stride = (width * 3 + 3) & ~3;
                frameBytes = stride * height;
                frameOffsets.Clear();
                file = new FileStream(fileName, FileMode.Create, FileAccess.ReadWrite, FileShare.Read);
                writer = new BinaryWriter(file);

                Fourcc("RIFF"); writer.Write(0); Fourcc("AVI ");
                Fourcc("LIST"); writer.Write(4 + 8 + 56 + 8 + 4 + 8 + 56 + 8 + 40); Fourcc("hdrl");
                Fourcc("avih"); writer.Write(56);
                avihPos = file.Position;
                writer.Write(1000000 / Math.Max(1, FrameRate));  // microseconds per frame
                writer.Write(frameBytes * Math.Max(1, FrameRate));
                writer.Write(0);
                writer.Write(0x10);                               // AVIF_HASINDEX
                writer.Write(0);                                  // total frames, set by Close
                writer.Write(0);
                writer.Write(1);                                  // streams
                writer.Write(frameBytes);
                writer.Write(width);
                writer.Write(height);
                writer.Write(new byte[16]);
                Fourcc("LIST"); writer.Write(4 + 8 + 56 + 8 + 40); Fourcc("strl");
                Fourcc("strh"); writer.Write(56);
                strhPos = file.Position;
                Fourcc("vids"); Fourcc("DIB ");
                writer.Write(0); writer.Write(0); writer.Write(0);
                writer.Write(1);                                  // scale
                writer.Write(Math.Max(1, FrameRate));             // rate
                writer.Write(0);
                writer.Write(0);                                  // length, set by Close
                writer.Write(frameBytes);
                writer.Write(-1);
                writer.Write(0);
                writer.Write((short)0); writer.Write((short)0); writer.Write((short)width); writer.Write((short)height);
                Fourcc("strf"); writer.Write(40);
                writer.Write(40); writer.Write(width); writer.Write(height);
                writer.Write((short)1); writer.Write((short)24);
                writer.Write(0); writer.Write(frameBytes);
                writer.Write(0); writer.Write(0); writer.Write(0); writer.Write(0);
                Fourcc("LIST");
                moviListPos = file.Position;
                writer.Write(0); Fourcc("movi");
                writer.Flush();
            }
        }

        /// <summary>Appends one frame, which must have the size given to Open.</summary>
        public void AddFrame(Bitmap frameImage)
        {
            lock (sync)
            {
                if (writer == null) throw new InvalidOperationException("The file is not open.");
                if (frameImage.Width != width || frameImage.Height != height)
                    throw new ArgumentException("The frame has a size other than the opened one.");
                var pixels = new byte[frameBytes];
                using (var rgb = new Bitmap(width, height, PixelFormat.Format24bppRgb))
                {
                    using (var g = Graphics.FromImage(rgb)) g.DrawImage(frameImage, 0, 0, width, height);
                    var data = rgb.LockBits(new Rectangle(0, 0, width, height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb);
                    try
                    {
                        // DIB rows run bottom-up.
                        for (int y = 0; y < height; y++)
                            Marshal.Copy(data.Scan0 + y * data.Stride, pixels, (height - 1 - y) * stride, width * 3);
                    }
                    finally { rgb.UnlockBits(data); }
                }
                frameOffsets.Add(file.Position - (moviListPos + 4));
                Fourcc("00db"); writer.Write(frameBytes); writer.Write(pixels);
                writer.Flush();
            }
        }

        /// <summary>Writes the index and the true frame count, and closes the file.</summary>
        public void Close()
        {
            lock (sync)
            {
                if (writer == null) return;
                long moviEnd = file.Position;
                Fourcc("idx1"); writer.Write(frameOffsets.Count * 16);
                foreach (var offset in frameOffsets)
                {
                    Fourcc("00db"); writer.Write(0x10); writer.Write((int)offset); writer.Write(frameBytes);
                }
                long end = file.Position;
                Patch(4, end - 8);
                Patch(moviListPos, moviEnd - moviListPos - 4);
                Patch(avihPos + 16, frameOffsets.Count);
                Patch(strhPos + 32, frameOffsets.Count);
                writer.Close();
                writer = null;
                file = null;
            }
        }

        void Fourcc(string code) { writer.Write(Encoding.ASCII.GetBytes(code)); }

        void Patch(long position, long value)
        {
            file.Position = position;
            writer.Write((int)value);
            file.Position = file.Length;
        }
    }
}
