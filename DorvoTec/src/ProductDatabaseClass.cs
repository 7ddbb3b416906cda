/*
 * Binds a COM class to the ProductDatabase interfaces. The body restates only the connection
 * methods and the Columns and Fields accessors, using the same DispIds as ProductDatabase___v0.
 */
namespace DorvoTec
{
	using System;
	using System.Reflection;
	using System.Runtime.InteropServices;

	[Guid("2752579F-7C43-11D9-862D-0002B387F5BC")]
	[DefaultMember("Name")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class ProductDatabaseClass : _ProductDatabase, ProductDatabase
	{
		[DispId(0x6003003C)]
		public virtual extern void DbConnectionClose();
		[DispId(0x6003003E)]
		public virtual extern bool DbConnectionValidate();
		[DispId(0x6803002D)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Columns get_Columns();
		/// <summary>
		/// The setter passes the interface by reference in both directions, so the COM side may
		/// replace the caller's variable.
		/// </summary>
		[DispId(0x6803002D)]
		public virtual extern void set_Columns([In, Out, MarshalAs(UnmanagedType.Interface)] ref Columns p0);
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(0x68030024)]
		public virtual extern Fields get_Fields();
		/// <summary>
		/// Shares DispId 0x68030024 with get_Fields, so the getter and setter reach one dispatch
		/// property.
		/// </summary>
		[DispId(0x68030024)]
		public virtual extern void set_Fields([In, Out, MarshalAs(UnmanagedType.Interface)] ref Fields p0);
	}
}
