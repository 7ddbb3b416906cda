/*
 * Declares an imported dual COM interface for a database object. It offers calls to close and
 * validate its connection, and property accessors for its Columns and Fields collections. All
 * calls are forwarded by the runtime to the COM object.
 */
namespace DorvoTec
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), DefaultMember("Name"), Guid("FD569D6A-8645-4B05-92FD-A5C79F80E57C")]
    [ComImport]
    public interface _ProductDatabase
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003C)]
        void DbConnectionClose();
        /// <summary>
        /// Returns a bool from the COM side, which lets callers check the connection before using
        /// Columns or Fields.
        /// </summary>
        [DispId(0x6003003E), MethodImpl(MethodImplOptions.InternalCall)]
        bool DbConnectionValidate();
        /// <summary>
        /// SpecialName together with the shared DispId 0x6803002D marks get_Columns and set_Columns
        /// as the two accessors of one COM property.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002D)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Columns get_Columns();
        /// <summary>
        /// The setter takes the interface by ref, in and out, so the COM side can hand back a
        /// different pointer than the one passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002D)]
        void set_Columns([In, Out, MarshalAs(UnmanagedType.Interface)] ref Columns p0);
        /// <summary>
        /// Fields follows the same accessor pattern as Columns under its own DispId, 0x68030024.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030024)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Fields get_Fields();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030024)]
        void set_Fields([In, Out, MarshalAs(UnmanagedType.Interface)] ref Fields p0);
    }
}
