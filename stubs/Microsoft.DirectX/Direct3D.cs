// Stand-in for Managed DirectX's Direct3D (Microsoft.DirectX.Direct3D), which needs Windows and isn't served by NuGet.
// It takes the calls that drawing the skull makes and keeps what it was given; it draws nothing of its own.
namespace Microsoft.DirectX.Direct3D
{
    public class Device
    {
    }

    public class VertexBuffer
    {
    }
}
