/*
 * Declares a dual COM interface whose single method returns opportunity line items as a VBA
 * Collection object.
 */
namespace DorvoTec
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("24BA063E-C8EC-4336-9C1E-512BBA0A778E"), ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _CRMOppLineItems
    {
        /// <summary>
        /// The result is marshaled as a COM interface pointer to a VBA Collection, so callers work
        /// with its members through COM.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.Interface)]
        VBA.Collection ReturnLineItems();
    }
}
