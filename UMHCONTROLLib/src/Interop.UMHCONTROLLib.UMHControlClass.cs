/*
 * Sets up the .NET side of the control's COM event wiring. One class is an event sink that
 * implements the event source interface. The other is a provider that keeps a connection point
 * container, a connection point and a list of sink helpers as private state. Init depends on the
 * constructor having stored the container first, because Init looks up a connection point on it.
 */
#pragma warning disable CS1591

namespace UMHCONTROLLib
{
    
    
    /// <summary>
    /// _DUMHControlEvents_SinkHelper
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(((System.Int16)(16)))]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DUMHControlEvents_SinkHelper : _DUMHControlEvents
    {
        
        /// <summary>
        /// Starts at 0 when the constructor runs and is public, so code outside the class can read
        /// and overwrite it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create a sink.
        /// </summary>
        internal _DUMHControlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }
    
    /// <summary>
    /// _DUMHControlEvents_EventProvider
    /// </summary>
    internal sealed partial class _DUMHControlEvents_EventProvider : _DUMHControlEvents_Event, System.IDisposable
    {
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            System.Guid g1 = new System.Guid(new byte[] { 0xE6, 0x28, 0x18, 0x13, 0x9E, 0xD3, 0xB7, 0x48, 0x93, 0xDD, 0x1A, 0x7C, 0x34, 0x32, 0x6D, 0xD8 });
            // The interface ID is passed by ref, and the matching connection point comes back
            // through pCP.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g1, out pCP);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            // Each run of Init creates a new, empty list and drops any list that was there before.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public _DUMHControlEvents_EventProvider(object ConnectionPointContainer)
        {
            // The cast throws InvalidCastException when the argument does not implement
            // IConnectionPointContainer, while a null argument passes through and is stored as
            // null.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(ConnectionPointContainer));
        }
        
        public void Dispose()
        {
            // Nothing is held that a finalizer would release, so none is left to run.
            System.GC.SuppressFinalize(this);
        }
    }
}
#pragma warning restore CS1591
