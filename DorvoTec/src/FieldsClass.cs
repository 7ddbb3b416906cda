/*
 * Exposes a COM class as a managed type: creating an instance makes the COM object from its class
 * GUID, and foreach enumerates that object's items.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DorvoTec
{
	[ComImport]
	[Guid("2752579D-7C43-11D9-862D-0002B387F5BC")]
	[ClassInterface(ClassInterfaceType.None)]
	public class FieldsClass : _Fields, Fields, IEnumerable
	{
		/// <summary>
		/// DispId -4 is the standard new-enum ID, and the custom marshaler turns the returned
		/// IEnumVARIANT into an IEnumerator.
		/// </summary>
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();
	}
}
