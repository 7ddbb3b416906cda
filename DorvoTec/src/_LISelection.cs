/*
 * Declares a hidden dual COM interface, imported rather than implemented in managed code, whose
 * one call takes a short selection index and returns a short from the COM object.
 */
namespace DorvoTec
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), DefaultMember("Row"), Guid("0AC1E278-8AE8-4318-8BA2-6773A82141D4")]
    [ComImport]
    public interface _LISelection
    {
        /// <summary>
        /// DispId 0 is the COM default member and matches DefaultMember("Row"), so late-bound
        /// callers can index the object directly instead of naming Row.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        short Row([In] short iSelectionIndex);
    }
}
