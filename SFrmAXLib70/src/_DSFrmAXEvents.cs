/*
 * Declares the outgoing dispatch interface through which the component reports HotSync status to
 * its listeners.
 */
namespace SFrmAXLib70
{
    [System.Runtime.InteropServices.TypeLibType((short) 0x1000), System.Runtime.InteropServices.InterfaceType((short) 2), System.Runtime.InteropServices.Guid("A52DED65-8A00-46E1-BB89-7B9DFA8DB495")]
    [System.Runtime.InteropServices.ComImport]
    public interface _DSFrmAXEvents
    {
        /// <summary>
        /// The component calls this by DispId 1, passing a status code and one parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void HotSyncStatus(int StatusCode, int Param);
    }
}
