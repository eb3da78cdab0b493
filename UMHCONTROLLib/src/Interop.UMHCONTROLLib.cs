/*
 * Declares the COM interop view of an ActiveX control. It has a dispatch interface of properties
 * and methods bound by DispId, an event source interface with no members, the .NET event interface
 * paired with it, and a coclass interface that lets code write new UMHControl(). With
 * InterfaceType 2, which means IDispatch, every member is reached by its DispId rather than by its
 * position in a vtable.
 */
#pragma warning disable CS1591

namespace UMHCONTROLLib
{
    
    
    /// <summary>
    /// _DUMHControl and UMHControl declare the same GUID, so both name the same COM interface ID.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((short)(4112)))]
    [System.Runtime.InteropServices.Guid("02D7BE78-26B0-4478-AA1C-AD53BA9010AF")]
    [System.Runtime.InteropServices.InterfaceType(((short)(2)))]
    public interface _DUMHControl
    {
        /// <summary>
        /// DispIds 1 to 7 bind these properties by number, so changing a number would route the
        /// call to a different member of the control.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        short bytes { get; set; }
        
        [System.Runtime.InteropServices.DispId(2)]
        short addr { get; set; }
        
        [System.Runtime.InteropServices.DispId(3)]
        short cas { get; set; }
        
        [System.Runtime.InteropServices.DispId(4)]
        short command { get; set; }
        
        /// <summary>
        /// password and result are 32-bit, whereas bytes, addr, cas and command are 16-bit shorts
        /// that only hold values from -32768 to 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        int password { get; set; }
        
        [System.Runtime.InteropServices.DispId(6)]
        int result { get; set; }
        
        /// <summary>
        /// memdata crosses IDispatch as a COM string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        string memdata { get; set; }
        
        /// <summary>
        /// PreserveSig returns the int as the method's own result instead of mapping a failure
        /// HRESULT to an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(8)]
        int OperateDog();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        void AboutBox();
    }
    
    /// <summary>
    /// Event source interface of the control. It declares no events that the program handles.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(((short)(4096)))]
    [System.Runtime.InteropServices.Guid("131828E6-D39E-48B7-93DD-1A7C34326DD8")]
    [System.Runtime.InteropServices.InterfaceType(((short)(2)))]
    public interface _DUMHControlEvents
    {
    }
    
    /// <summary>
    /// .NET event view of _DUMHControlEvents, which _DUMHControlEvents_EventProvider serves.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterface(typeof(_DUMHControlEvents), typeof(_DUMHControlEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibType(((short)(16)))]
    public interface _DUMHControlEvents_Event
    {
    }
    
    /// <summary>
    /// Coclass interface: new UMHControl() creates UMHControlClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("02D7BE78-26B0-4478-AA1C-AD53BA9010AF")]
    [System.Runtime.InteropServices.CoClass(typeof(UMHControlClass))]
    public interface UMHControl : _DUMHControl, _DUMHControlEvents_Event
    {
    }
}
#pragma warning restore CS1591
