// Stand-in for Managed DirectX's Direct3D (Microsoft.DirectX.Direct3D) and its Matrix (Microsoft.DirectX),
// which need Windows and aren't served by NuGet. It takes the calls that drawing the skull makes and keeps
// what it was given (the device's window and settings, transform, render states, stream source and the
// vertex data); it draws nothing of its own. Matrix does the real arithmetic of the calls made on it.
using System;
using System.Windows.Forms;

namespace Microsoft.DirectX
{
    /// <summary>
    /// A 4x4 row-vector matrix, as Direct3D uses it: a point is multiplied on the left.
    /// </summary>
    public struct Matrix
    {
        public float M11, M12, M13, M14, M21, M22, M23, M24, M31, M32, M33, M34, M41, M42, M43, M44;

        private Matrix(float[] m)
        {
            M11 = m[0]; M12 = m[1]; M13 = m[2]; M14 = m[3];
            M21 = m[4]; M22 = m[5]; M23 = m[6]; M24 = m[7];
            M31 = m[8]; M32 = m[9]; M33 = m[10]; M34 = m[11];
            M41 = m[12]; M42 = m[13]; M43 = m[14]; M44 = m[15];
        }

        private float[] Values()
        {
            return new[] { M11, M12, M13, M14, M21, M22, M23, M24, M31, M32, M33, M34, M41, M42, M43, M44 };
        }

        public static Matrix Translation(float x, float y, float z)
        {
            return new Matrix(new float[] { 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, x, y, z, 1 });
        }

        /// <summary>
        /// Roll about z first, then pitch about x, then yaw about y (angles in radians).
        /// </summary>
        public static Matrix RotationYawPitchRoll(float yaw, float pitch, float roll)
        {
            float sy = (float)Math.Sin(yaw), cy = (float)Math.Cos(yaw), sp = (float)Math.Sin(pitch), cp = (float)Math.Cos(pitch);
            float sr = (float)Math.Sin(roll), cr = (float)Math.Cos(roll);
            Matrix z = new Matrix(new float[] { cr, sr, 0, 0, -sr, cr, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1 });
            Matrix x = new Matrix(new float[] { 1, 0, 0, 0, 0, cp, sp, 0, 0, -sp, cp, 0, 0, 0, 0, 1 });
            Matrix y = new Matrix(new float[] { cy, 0, -sy, 0, 0, 1, 0, 0, sy, 0, cy, 0, 0, 0, 0, 1 });
            return Multiply(Multiply(z, x), y);
        }

        public static Matrix Multiply(Matrix left, Matrix right)
        {
            float[] a = left.Values(), b = right.Values(), m = new float[16];
            for (int r = 0; r < 4; r++)
                for (int c = 0; c < 4; c++)
                    for (int k = 0; k < 4; k++)
                        m[r * 4 + c] += a[r * 4 + k] * b[k * 4 + c];
            return new Matrix(m);
        }
    }
}

namespace Microsoft.DirectX.Direct3D
{
    public enum DeviceType { Hardware = 1 }
    [Flags] public enum CreateFlags { SoftwareVertexProcessing = 32 }
    public enum SwapEffect { Discard = 1 }
    [Flags] public enum ClearFlags { Target = 1 }
    public enum Cull { None = 1 }
    public enum PrimitiveType { TriangleList = 4 }
    [Flags] public enum VertexFormats { Position = 2, Diffuse = 64 }
    [Flags] public enum Usage { WriteOnly = 8 }
    public enum Pool { Managed = 1 }
    [Flags] public enum LockFlags { None = 0 }

    public class PresentParameters
    {
        public bool Windowed { get; set; }
        public SwapEffect SwapEffect { get; set; }
    }

    public class Transforms
    {
        public Matrix World { get; set; }
    }

    public class RenderStates
    {
        public bool Lighting { get; set; } = true;
        public Cull CullMode { get; set; }
    }

    public class Device
    {
        /// <summary>
        /// The adapter, device type and behaviour flags are ignored, and only the first
        /// presentation parameters are kept; Direct3D instead creates a device on that adapter from
        /// all of them.
        /// </summary>
        public Device(int adapter, DeviceType deviceType, Control renderWindow, CreateFlags behaviorFlags, params PresentParameters[] presentationParameters)
        {
            RenderWindow = renderWindow;
            PresentationParameters = presentationParameters[0];
        }

        public Control RenderWindow { get; }
        public PresentParameters PresentationParameters { get; }
        public Transforms Transform { get; } = new Transforms();
        public RenderStates RenderState { get; } = new RenderStates();
        public VertexFormats VertexFormat { get; set; }
        public VertexBuffer StreamSource { get; private set; }

        /// <summary>
        /// The stream number and offset are ignored and only the buffer is remembered, whereas
        /// Direct3D binds the buffer to that stream at that byte offset.
        /// </summary>
        public void SetStreamSource(int streamNumber, VertexBuffer streamData, int offsetInBytes)
        {
            StreamSource = streamData;
        }

        /// <summary>
        /// Clearing, scene bracketing, drawing and presenting do nothing in this stub, whereas
        /// Direct3D renders to the device's window; nothing is drawn here.
        /// </summary>
        public void Clear(ClearFlags flags, System.Drawing.Color color, float zdepth, int stencil) { }
        public void BeginScene() { }
        public void DrawPrimitives(PrimitiveType primitiveType, int startVertex, int primitiveCount) { }
        public void EndScene() { }
        public void Present() { }
    }

    public class VertexBuffer
    {
        public VertexBuffer(Type typeVertexType, int numVerts, Device device, Usage usage, VertexFormats vertexFormat, Pool pool) { }

        public Array Data { get; private set; }

        public void SetData(object data, int lockAtOffset, LockFlags flags)
        {
            Data = (Array)data;
        }
    }

    public sealed class CustomVertex
    {
        public struct PositionColored
        {
            public const VertexFormats Format = VertexFormats.Position | VertexFormats.Diffuse;
            public float X, Y, Z;
            public int Color;

            public PositionColored(float xvalue, float yvalue, float zvalue, int c)
            {
                X = xvalue;
                Y = yvalue;
                Z = zvalue;
                Color = c;
            }
        }
    }
}
