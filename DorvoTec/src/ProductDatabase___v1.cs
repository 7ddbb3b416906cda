/*
 * Declares a COM-imported interface for reading the settings of one product database record held
 * by a COM server. It covers connection details, table names, the link type, and nested Columns
 * and Fields collections. Every member is InternalCall, so the runtime forwards each call to the
 * COM object and none has a managed body. All properties are read-only except Server and RecGUID,
 * and strings cross the boundary as BSTRs.
 */
namespace DorvoTec
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with a Guid means the runtime queries the COM object for this interface ID when
    /// code casts to it, so the Guid must match the server's. DefaultMember("Name") pairs with
    /// DispId(0) on Name. FHidden only hides the interface from type-library browsers.
    /// </summary>
    [DefaultMember("Name"), Guid("2065B034-3D73-4707-A982-029AF8019BB8"), ComImport, TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface ProductDatabase___v1
    {
        /// <summary>
        /// The method returns void, so a failing HRESULT from the server reaches managed code as a
        /// COM exception rather than a return value.
        /// </summary>
        [DispId(0x6003003C), MethodImpl(MethodImplOptions.InternalCall)]
        void DbConnectionClose();
        /// <summary>
        /// Without MarshalAs, the default COM interop marshaling for bool applies to this result.
        /// </summary>
        [DispId(0x6003003E), MethodImpl(MethodImplOptions.InternalCall)]
        bool DbConnectionValidate();
        [DispId(0x6803003A)]
        string Options { [DispId(0x6803003A), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030039)]
        string Provider { [DispId(0x68030039), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030038)]
        string Arguments { [DispId(0x68030038), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030037)]
        short SortOrder { [DispId(0x68030037), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Server and RecGUID are the only properties here with setters. Assigned strings are
        /// passed in as BSTRs.
        /// </summary>
        [DispId(0x68030036)]
        string Server { [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030035)]
        string Driver { [DispId(0x68030035), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030034)]
        string DB { [DispId(0x68030034), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030033)]
        string DSN { [DispId(0x68030033), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030032)]
        string DataSource { [DispId(0x68030032), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030031)]
        string UserPassword { [DispId(0x68030031), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030030)]
        string UserID { [DispId(0x68030030), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x6803002E)]
        string LinkStatus { [DispId(0x6803002E), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Columns is declared as an explicit get_/set_ method pair marked SpecialName instead of a
        /// C# property, so callers invoke these methods directly.
        /// </summary>
        [DispId(0x6803002D), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        DorvoTec.Columns get_Columns();
        /// <summary>
        /// The argument is ref with In and Out, so the server receives the caller's collection and
        /// may write a different reference back into the caller's variable.
        /// </summary>
        [DispId(0x6803002D), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        void set_Columns([In, Out, MarshalAs(UnmanagedType.Interface)] ref DorvoTec.Columns p0);
        [DispId(0x6803002B)]
        string DbJoinClause { [DispId(0x6803002B), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x6803002A)]
        bool UseInCompare { [DispId(0x6803002A), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x68030029)]
        double ComparisonTotal { [DispId(0x68030029), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x68030028)]
        string DbPassword { [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030027)]
        string DbFoldersTable { [DispId(0x68030027), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030026)]
        string DbProductsTable { [DispId(0x68030026), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// The enum crosses the boundary as its underlying integer value, and the server may return
        /// any value of that type.
        /// </summary>
        [DispId(0x68030025)]
        qwLDFLinkType LinkType { [DispId(0x68030025), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Fields uses the same get_/set_ pairing and ref In/Out contract as Columns.
        /// </summary>
        [DispId(0x68030024), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        DorvoTec.Fields get_Fields();
        [DispId(0x68030024), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        void set_Fields([In, Out, MarshalAs(UnmanagedType.Interface)] ref DorvoTec.Fields p0);
        [DispId(0x68030021)]
        string LinkSubType { [DispId(0x68030021), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030022)]
        short DbExists { [DispId(0x68030022), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// DispId(0) makes Name the default value of the object for late-bound callers, matching
        /// the DefaultMember attribute on the interface.
        /// </summary>
        [DispId(0)]
        string Name { [DispId(0), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030043)]
        string RecGUID { [DispId(0x68030043), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030043), MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x6803004A)]
        string DBOwner { [DispId(0x6803004A), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
