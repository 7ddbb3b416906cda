/*
 * Declares a creatable COM class with one parameterless dispatch method that runs the COM
 * implementation.
 */
namespace DorvoTec
{
	using System;
	using System.Runtime.InteropServices;

	[ClassInterface(ClassInterfaceType.None)]
	[Guid("E9F57769-3238-4614-8254-BD883EE34A84")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ProcedureHooksClass : _ProcedureHooks, ProcedureHooks
	{
		[DispId(0x60030000)]
		public virtual extern void TranslateDataSourcesSyncRec();
	}
}
