/*
 * Declares the COM coclass for a user collection, with a count and an enumerator. The enumerator
 * lets managed code iterate the users with foreach.
 */
namespace DorvoTec
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means only the listed interfaces are exposed. The Guid identifies
    /// the coclass to COM.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("275257A9-7C43-11D9-862D-0002B387F5BC")]
    public class UsersClass : _Users, Users, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        public virtual extern int Count();
        /// <summary>
        /// Uses the standard enumerator DispId(-4). The custom marshaler adapts the COM enumerator
        /// to IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
