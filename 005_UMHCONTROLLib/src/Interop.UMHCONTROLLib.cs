#pragma warning disable CS1591

namespace UMHCONTROLLib
{
    
    
    /// <summary>
    /// Type 2 makes this dispatch-only: calls go through IDispatch by DispId, so these IDs must
    /// match the control's type library.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((short)(4112)))]
    [System.Runtime.InteropServices.Guid("02D7BE78-26B0-4478-AA1C-AD53BA9010AF")]
    [System.Runtime.InteropServices.InterfaceType(((short)(2)))]
    public interface _DUMHControl
    {
        /// <summary>
        /// PreserveSig returns the control's int as is rather than turning it into an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(8)]
        int OperateDog();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void AboutBox();
    }
}
#pragma warning restore CS1591
