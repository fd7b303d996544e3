using System.Runtime.InteropServices;

namespace std;

internal static unsafe class Module1
{
    // The native routine that NativeForwarder.Relay hands both pointers to, unchecked.
    [DllImport("native", EntryPoint = "ly")]
    internal static extern void ly(NativeForwarder* first, NativeForwarder* second);
}
