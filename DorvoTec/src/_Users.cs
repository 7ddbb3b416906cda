/*
 * Declares an imported dual COM collection interface that managed code can count and enumerate.
 * Its layout matches the other collection interfaces: a Count method plus a hidden DISPID_NEWENUM
 * enumerator.
 */
namespace DorvoTec
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Deriving from IEnumerable, together with the custom-marshaled GetEnumerator below, lets
    /// foreach walk the COM collection through an IEnumVARIANT adapted to IEnumerator.
    /// </summary>
    [Guid("275257A8-7C43-11D9-862D-0002B387F5BC"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface _Users : IEnumerable
    {
        /// <summary>
        /// Count is a method under DispId 0x60030003, not a property, and returns a 32-bit int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        int Count();
        /// <summary>
        /// The TypeLibFunc FHidden flag hides this member, as COM expects for the _NewEnum enumerator.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4)]
        new IEnumerator GetEnumerator();
    }
}
