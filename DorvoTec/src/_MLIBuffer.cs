/*
 * Declares an imported dual COM interface for reading and writing named fields at a given buffer
 * row. Every string crosses the boundary as a BSTR, and every call is forwarded by the runtime to
 * the COM object.
 */
namespace DorvoTec
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("F8402807-95C3-4867-9E92-55599E22A373")]
    [ComImport]
    public interface _MLIBuffer
    {
        /// <summary>
        /// The row is a 16-bit short, so only indices from -32768 to 32767 can be passed; the field
        /// is looked up by name on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetValue([In] short iBufferRow, [In, MarshalAs(UnmanagedType.BStr)] string sField);
        /// <summary>
        /// UnmanagedType.Struct marshals the returned VARIANT into object, so callers must check
        /// the runtime type of what comes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SetValue([In] short iBufferRow, [In, MarshalAs(UnmanagedType.BStr)] string sField, [In, MarshalAs(UnmanagedType.BStr)] string sValue);
    }
}
