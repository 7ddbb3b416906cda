/*
 * Declares an imported dual COM interface with one parameterless call that the runtime forwards to
 * the COM object.
 */
namespace DorvoTec
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("57624B5A-261A-47E6-9281-DEE76D6F9191")]
    [ComImport]
    public interface _ProcedureHooks
    {
        /// <summary>
        /// It takes no arguments and returns nothing, so any result is only visible through other
        /// objects' state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)]
        void TranslateDataSourcesSyncRec();
    }
}
