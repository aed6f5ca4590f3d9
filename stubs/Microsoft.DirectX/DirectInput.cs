// Stand-in for Managed DirectX's DirectInput (Microsoft.DirectX.DirectInput), which needs Windows and isn't served by NuGet.
namespace Microsoft.DirectX.DirectInput
{
    public class Device
    {
    }
}
