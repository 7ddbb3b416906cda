/*
 * Declares a COM-imported class; the runtime creates the registered COM object and forwards each
 * call to it.
 */
namespace DorvoTec
{
	using System;
	using System.Reflection;
	using System.Runtime.InteropServices;

	[Guid("6CE8418A-8142-447F-A2A6-18E18D87FD06")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[DefaultMember("Row")]
	[ComImport]
	public class LISelectionClass : _LISelection, LISelection
	{
		/// <summary>
		/// DispId 0 marks Row as the dispatch default member, which matches the DefaultMember
		/// attribute.
		/// </summary>
		[DispId(0)]
		public virtual extern short Row([In] short iSelectionIndex);
	}
}
