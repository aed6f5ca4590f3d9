// Stand-in for the Windows Media Player ActiveX control (AxWMPLib), which needs COM and can't be had here.
// A plain Control that plays nothing aloud: URL names the file, Ctlcontrols.play and stop run a clock,
// and currentPosition is the seconds played, back to 0 at the end of a WAV file whose length it reads
// from the file's own header.
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace AxWMPLib
{
    public class AxWindowsMediaPlayer : Control, ISupportInitialize
    {
        private readonly WMPControls controls = new WMPControls();

        public AxHost.State OcxState { get; set; }

        public string URL
        {
            get { return controls.url; }
            set { controls.Load(value); }
        }

        public WMPControls Ctlcontrols
        {
            get { return controls; }
        }

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class WMPControls
    {
        internal string url = "";
        private double length = double.MaxValue;
        private readonly Stopwatch clock = new Stopwatch();

        internal void Load(string file)
        {
            url = file ?? "";
            clock.Reset();
            length = WavSeconds(url);
        }

        public void play()
        {
            clock.Start();
        }

        public void stop()
        {
            clock.Reset();
        }

        public double currentPosition
        {
            get
            {
                if (clock.Elapsed.TotalSeconds >= length)
                {
                    clock.Reset();
                }
                return clock.Elapsed.TotalSeconds;
            }
        }

        // Length of a RIFF WAVE file: the "data" chunk's size over the byte rate in the "fmt " chunk.
        private static double WavSeconds(string file)
        {
            try
            {
                using (var reader = new BinaryReader(File.OpenRead(file)))
                {
                    if (Encoding.ASCII.GetString(reader.ReadBytes(4)) != "RIFF") return double.MaxValue;
                    reader.ReadBytes(8);
                    int byteRate = 0;
                    while (reader.BaseStream.Position + 8 <= reader.BaseStream.Length)
                    {
                        string id = Encoding.ASCII.GetString(reader.ReadBytes(4));
                        int size = reader.ReadInt32();
                        if (id == "fmt ")
                        {
                            reader.ReadBytes(8);
                            byteRate = reader.ReadInt32();
                            reader.ReadBytes(size - 12);
                        }
                        else if (id == "data" && byteRate > 0)
                        {
                            return (double)size / byteRate;
                        }
                        else
                        {
                            reader.BaseStream.Seek(size + (size & 1), SeekOrigin.Current);
                        }
                    }
                }
            }
            catch (IOException) { }
            catch (UnauthorizedAccessException) { }
            catch (ArgumentException) { }
            return double.MaxValue;
        }
    }
}
