/*
 * Declares the dual COM interface for a field collection. Its only member exposes the COM
 * enumerator as IEnumerable so managed code can iterate it.
 */
namespace DorvoTec
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("2752579C-7C43-11D9-862D-0002B387F5BC")]
    public interface _Fields : IEnumerable
    {
        /// <summary>
        /// The new modifier redeclares the IEnumerable method against the COM enumerator ID -4. The
        /// marshaler then wraps the COM enumerator for managed iteration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
