#pragma warning disable CS1591

namespace DorvoTec
{
    using sys = System;
    
    
    [sys.Runtime.InteropServices.ComImportAttribute()]
    [sys.Runtime.InteropServices.ClassInterfaceAttribute(sys.Runtime.InteropServices.ClassInterfaceType.None)]
    [sys.Runtime.InteropServices.GuidAttribute("B45007A8-D363-4952-9AC2-83BA405AA344")]
    public class CRMOppLineItemsClass : _CRMOppLineItems, CRMOppLineItems
    {
        
        /// <summary>
        /// The runtime forwards this call to the COM object and wraps the interface pointer it
        /// returns as VBA.Collection.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809361)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VBA.Collection ReturnLineItems();
    }
}

#pragma warning restore CS1591
