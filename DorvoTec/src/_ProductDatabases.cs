/*
 * Declares an imported dual COM collection interface that managed code can count and walk with
 * foreach. The COM enumerator is adapted to IEnumerator by a custom marshaler.
 */
namespace DorvoTec
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [Guid("275257A0-7C43-11D9-862D-0002B387F5BC"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface _ProductDatabases : IEnumerable
    {
        /// <summary>
        /// Count is a method here, not a property, so callers write Count() with parentheses.
        /// </summary>
        [DispId(0x6003000A), MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        /// <summary>
        /// DispId -4 is the COM DISPID_NEWENUM slot. The EnumeratorToEnumVariantMarshaler wraps the
        /// returned IEnumVARIANT as an IEnumerator, and `new` hides IEnumerable.GetEnumerator so
        /// foreach binds to this COM-backed version.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        new IEnumerator GetEnumerator();
    }
}
