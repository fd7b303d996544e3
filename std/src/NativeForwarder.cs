/*
 * Struct with no fields whose static method hands both pointers unchanged to Module1.ly.
 */
namespace std;

internal struct NativeForwarder
{
    public static unsafe void Relay(NativeForwarder* first, NativeForwarder* second)
    {
        Module1.ly(first, second);
    }
}
