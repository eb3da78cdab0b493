/*
 * Declares a managed wrapper for a COM control: the class is marked ComImport, so creating it
 * activates the COM class with the Guid shown, and every extern member is carried out by that COM
 * object, reached through its dispatch ID rather than run in .NET. ComSourceInterfaces names the
 * event interface a host can subscribe to through the wrapper. Warning CS1591 (missing XML
 * comment) is turned off only for this file, so its undocumented members raise no warnings.
 */
#pragma warning disable CS1591

namespace UMHCONTROLLib
{
    
    
    /// <summary>
    /// UMHControlClass
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.ComSourceInterfaces("UMHCONTROLLib._DUMHControlEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("C4B873F4-099F-4DD7-88D2-2EF97EFE03E8")]
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(34)))]
    public class UMHControlClass : _DUMHControl, UMHControl, _DUMHControlEvents_Event
    {
        
        /// <summary>
        /// Both the getter and the setter of each property go to the COM object by dispatch ID; the
        /// .NET side stores none of these values.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        public virtual extern short bytes { get; set; }
        
        [System.Runtime.InteropServices.DispId(2)]
        public virtual extern short addr { get; set; }
        
        [System.Runtime.InteropServices.DispId(3)]
        public virtual extern short cas { get; set; }
        
        [System.Runtime.InteropServices.DispId(4)]
        public virtual extern short command { get; set; }
        
        [System.Runtime.InteropServices.DispId(5)]
        public virtual extern int password { get; set; }
        
        [System.Runtime.InteropServices.DispId(6)]
        public virtual extern int result { get; set; }
        
        /// <summary>
        /// Over IDispatch this string travels as a BSTR, so the marshaller copies it into and out
        /// of managed memory on each get and set.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        public virtual extern string memdata { get; set; }
        
        // Methods
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(8)]
        public virtual extern int OperateDog();
        
        /// <summary>
        /// -552 is the standard OLE about-box dispatch ID, so a host can show this dialog without
        /// knowing anything else about the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
    }
}
#pragma warning restore CS1591
