// Stand-in for FTDI's D2XX managed wrapper (FTD2XX_NET), through which the ENTTEC DMX interfaces are
// reached; the D2XX driver is a Windows DLL that can't be had here. The environment variable
// TRACKSKULL_ENTTEC_FILE names a file: when set, one device is attached and every byte written to it
// is appended to that file. Unset or empty: no device.
using System;
using System.IO;

namespace FTD2XX_NET
{
    public class FTDI
    {
        public enum FT_STATUS { FT_OK = 0, FT_DEVICE_NOT_FOUND = 2, FT_DEVICE_NOT_OPENED = 3 }

        public class FT_DATA_BITS { public const byte FT_BITS_8 = 8; }
        public class FT_STOP_BITS { public const byte FT_STOP_BITS_2 = 2; }
        public class FT_PARITY { public const byte FT_PARITY_NONE = 0; }

        private string device;

        private static string DeviceFile
        {
            get { return Environment.GetEnvironmentVariable("TRACKSKULL_ENTTEC_FILE"); }
        }

        private FT_STATUS Opened
        {
            get { return device == null ? FT_STATUS.FT_DEVICE_NOT_OPENED : FT_STATUS.FT_OK; }
        }

        public FT_STATUS GetNumberOfDevices(ref uint devcount)
        {
            devcount = string.IsNullOrEmpty(DeviceFile) ? 0u : 1u;
            return FT_STATUS.FT_OK;
        }

        public FT_STATUS OpenByIndex(uint index)
        {
            uint count = 0;
            GetNumberOfDevices(ref count);
            if (index >= count) return FT_STATUS.FT_DEVICE_NOT_FOUND;
            device = DeviceFile;
            return FT_STATUS.FT_OK;
        }

        // The line settings and the break shape the signal only; nothing of them reaches the file.
        public FT_STATUS SetBaudRate(uint baudRate) { return Opened; }

        public FT_STATUS SetDataCharacteristics(byte dataBits, byte stopBits, byte parity) { return Opened; }

        public FT_STATUS SetBreak(bool enable) { return Opened; }

        public FT_STATUS Write(byte[] dataBuffer, int numBytesToWrite, ref uint numBytesWritten)
        {
            numBytesWritten = 0;
            if (device == null) return FT_STATUS.FT_DEVICE_NOT_OPENED;
            using (var file = new FileStream(device, FileMode.Append, FileAccess.Write))
                file.Write(dataBuffer, 0, numBytesToWrite);
            numBytesWritten = (uint)numBytesToWrite;
            return FT_STATUS.FT_OK;
        }

        public FT_STATUS Close()
        {
            FT_STATUS status = Opened;
            device = null;
            return status;
        }
    }
}
