/*
 * Declares the COM coclass for a collection of product database entries, with a count and an
 * enumerator. Because it implements IEnumerable, managed code can use foreach over the underlying
 * COM collection.
 */
namespace DorvoTec
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None suppresses an automatic class interface. The Guid is the CLSID the
    /// runtime uses when it creates the object.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("275257A1-7C43-11D9-862D-0002B387F5BC")]
    public class ProductDatabasesClass : _ProductDatabases, ProductDatabases, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000A)]
        public virtual extern int Count();
        /// <summary>
        /// DispId(-4) is the standard COM enumerator ID. The custom marshaler wraps the returned
        /// enumerator as a managed IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
