/*
 * Describes a dispatch-only COM interface that exposes connection settings, table names, link and
 * comparison values, and Columns and Fields collections. Calls go through IDispatch by the DispId
 * on each member. Those numbers, not the member names or their order, must match the COM type
 * library. Most properties are read-only; Server and RecGUID can also be set, and every string
 * crosses as a BSTR.
 */
namespace DorvoTec
{
	using System;
	using System.Reflection;
	using System.Runtime.InteropServices;

	[DefaultMember("Name")]
	[Guid("2752579E-7C43-11D9-862D-0002B387F5BC")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface ProductDatabase___v0
	{
		/// <summary>
		/// These DispIds are repeated in ProductDatabaseClass; if one side changes, the other must
		/// change too, or the calls reach different members.
		/// </summary>
		[DispId(0x6003003C)]
		void DbConnectionClose();
		[DispId(0x6003003E)]
		bool DbConnectionValidate();
		[DispId(0x6803003A)]
		string Options { [DispId(0x6803003A)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030039)]
		string Provider { [DispId(0x68030039)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030038)]
		string Arguments { [DispId(0x68030038)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030037)]
		short SortOrder { [DispId(0x68030037)] get; }
		/// <summary>
		/// Server has a setter, so the value written here goes back to the COM object as a BSTR.
		/// </summary>
		[DispId(0x68030036)]
		string Server { [DispId(0x68030036)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030036)][param: In][param: MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x68030035)]
		string Driver { [DispId(0x68030035)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030034)]
		string DB { [DispId(0x68030034)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030033)]
		string DSN { [DispId(0x68030033)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030032)]
		string DataSource { [DispId(0x68030032)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030031)]
		string UserPassword { [DispId(0x68030031)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030030)]
		string UserID { [DispId(0x68030030)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x6803002E)]
		string LinkStatus { [DispId(0x6803002E)][return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// Columns is declared as explicit get_ and set_ methods that share one DispId, because the
		/// setter takes its value by ref.
		/// </summary>
		[DispId(0x6803002D)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Columns get_Columns();
		[DispId(0x6803002D)]
		void set_Columns([In, Out, MarshalAs(UnmanagedType.Interface)] ref Columns p0);
		[DispId(0x6803002B)]
		string DbJoinClause { [DispId(0x6803002B)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x6803002A)]
		bool UseInCompare { [DispId(0x6803002A)] get; }
		[DispId(0x68030029)]
		double ComparisonTotal { [DispId(0x68030029)] get; }
		[DispId(0x68030028)]
		string DbPassword { [DispId(0x68030028)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030027)]
		string DbFoldersTable { [DispId(0x68030027)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030026)]
		string DbProductsTable { [DispId(0x68030026)][return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// The value comes back as the qwLDFLinkType enum, converted from the integer the COM side
		/// returns.
		/// </summary>
		[DispId(0x68030025)]
		qwLDFLinkType LinkType { [DispId(0x68030025)] get; }
		[DispId(0x68030024)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Fields get_Fields();
		[DispId(0x68030024)]
		void set_Fields([In, Out, MarshalAs(UnmanagedType.Interface)] ref Fields p0);
		/// <summary>
		/// DispIds need not be in order; 0x68030021 after 0x68030024 is fine, because dispatch
		/// matches by number.
		/// </summary>
		[DispId(0x68030021)]
		string LinkSubType { [DispId(0x68030021)][return: MarshalAs(UnmanagedType.BStr)] get; }
		[DispId(0x68030022)]
		short DbExists { [DispId(0x68030022)] get; }
		/// <summary>
		/// DispId 0 makes Name the default dispatch value, in line with DefaultMember("Name") on
		/// the interface.
		/// </summary>
		[DispId(0)]
		string Name { [DispId(0)][return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// RecGUID is read and written as a plain BSTR string, not as a System.Guid.
		/// </summary>
		[DispId(0x68030043)]
		string RecGUID { [DispId(0x68030043)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x68030043)][param: In][param: MarshalAs(UnmanagedType.BStr)] set; }
		[DispId(0x6803004A)]
		string DBOwner { [DispId(0x6803004A)][return: MarshalAs(UnmanagedType.BStr)] get; }
	}
}
