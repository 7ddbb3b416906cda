/*
 * Wraps a COM class that reads and writes string values, each addressed by a short row number and
 * a field name.
 */
namespace DorvoTec
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("BD7E1E6A-AFC1-4C31-A8B0-FC7C28BEBF44")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class MLIBufferClass : _MLIBuffer, MLIBuffer
	{
		[DispId(0x60030003)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetValue([In] short iBufferRow, [In, MarshalAs(UnmanagedType.BStr)] string sField);

		/// <summary>
		/// The return value is marshaled as a VARIANT, so callers receive whatever the COM side
		/// puts in it, boxed as object.
		/// </summary>
		[DispId(0x60030007)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object SetValue([In] short iBufferRow, [In, MarshalAs(UnmanagedType.BStr)] string sField, [In, MarshalAs(UnmanagedType.BStr)] string sValue);
	}
}
