namespace AxUMHCONTROLLib {
    
    
    /// <summary>
    /// COM clients see only the implemented _DUMHControlEvents interface, no class interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUMHControlEventMulticaster : UMHCONTROLLib._DUMHControlEvents {
        private AxUMHControl parent;
        public AxUMHControlEventMulticaster(AxUMHControl parent) {
            this.parent = parent;
        }
    }
}
