// Stand-in for Managed DirectX's DirectInput (Microsoft.DirectX.DirectInput), which needs Windows and isn't served by NuGet.
// It holds one joystick, attached while the file named by the environment variable TRACKSKULL_JOYSTICK_FILE exists.
// The file's first line that is not a # comment gives its state: "x y z b0 b1 b2 ...", axes from 0 to 65535 and
// buttons 1 (pressed) or 0. Each Poll reads the file again, so rewriting it moves the joystick; a line that does not
// parse keeps the last state.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace Microsoft.DirectX.DirectInput
{
    public enum DeviceClass { GameControl = 4 }

    public enum EnumDevicesFlags { AttachedOnly = 1 }

    public enum DeviceDataFormat { Joystick = 3 }

    [Flags]
    public enum CooperativeLevelFlags { Exclusive = 1, NonExclusive = 2, Foreground = 4, Background = 8 }

    public struct DeviceInstance
    {
        public Guid InstanceGuid { get; internal set; }
    }

    public class DeviceList : IEnumerable
    {
        private readonly List<DeviceInstance> instances;

        internal DeviceList(List<DeviceInstance> instances) { this.instances = instances; }

        public IEnumerator GetEnumerator() { return instances.GetEnumerator(); }
    }

    public static class Manager
    {
        internal static readonly Guid JoystickGuid = new Guid("6f1d2b61-d5a0-11cf-bfc7-444553540000");

        internal static string JoystickFile
        {
            get { return Environment.GetEnvironmentVariable("TRACKSKULL_JOYSTICK_FILE"); }
        }

        public static DeviceList GetDevices(DeviceClass deviceClass, EnumDevicesFlags flags)
        {
            var found = new List<DeviceInstance>();
            if (deviceClass == DeviceClass.GameControl && !string.IsNullOrEmpty(JoystickFile) && File.Exists(JoystickFile))
                found.Add(new DeviceInstance { InstanceGuid = JoystickGuid });
            return new DeviceList(found);
        }
    }

    public struct JoystickState
    {
        internal byte[] buttons;

        public int X { get; internal set; }
        public int Y { get; internal set; }
        public int Z { get; internal set; }

        /// <summary>128 buttons; a pressed button has its high bit (0x80) set.</summary>
        public byte[] GetButtons() { return (byte[])(buttons ?? new byte[128]).Clone(); }
    }

    public class Device
    {
        private bool acquired;
        private JoystickState state;

        public Device(Guid instanceGuid) { }

        public void SetDataFormat(DeviceDataFormat format) { }

        public void SetCooperativeLevel(Control parent, CooperativeLevelFlags flags) { }

        public void Acquire()
        {
            if (!File.Exists(Manager.JoystickFile ?? ""))
                throw new InvalidOperationException("The device is not attached.");
            acquired = true;
        }

        public void Unacquire() { acquired = false; }

        public void Poll()
        {
            if (!acquired)
                throw new InvalidOperationException("The device is not acquired.");
            try
            {
                string line = File.ReadAllLines(Manager.JoystickFile).FirstOrDefault(l => !l.TrimStart().StartsWith("#"));
                int[] v = line.Split((char[])null, StringSplitOptions.RemoveEmptyEntries).Select(int.Parse).ToArray();
                var buttons = new byte[128];
                for (int i = 3; i < v.Length && i - 3 < buttons.Length; i++)
                    buttons[i - 3] = (byte)(v[i] != 0 ? 0x80 : 0);
                state = new JoystickState { X = v[0], Y = v[1], Z = v[2], buttons = buttons };
            }
            catch (Exception)
            {
                // the file is missing or mid-rewrite: the joystick keeps its last state
            }
        }

        public JoystickState CurrentJoystickState
        {
            get
            {
                if (!acquired)
                    throw new InvalidOperationException("The device is not acquired.");
                return state;
            }
        }
    }
}
