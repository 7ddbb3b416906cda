/*
 * Declares the dual COM interface of the host application object. It covers macro lookup, per-user
 * INI file names, command-line options, status bar messages, shutdown, generic action dispatch and
 * window focus. Each call is forwarded to the COM server and returns strings as BSTRs.
 */
namespace DorvoTec
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// FDual allows both vtable and IDispatch calls, and FNonExtensible means members cannot be
    /// added at run time.
    /// </summary>
    [ComImport, Guid("3BED0278-9E5C-4047-BD37-0B9F568E4558"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Application
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003005B)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetMacro([In, MarshalAs(UnmanagedType.BStr)] string sMacroName);
        [DispId(0x6003005C), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetUserINIFileName([In, MarshalAs(UnmanagedType.BStr)] string sUserName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003005D)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string RunCommandLineOption([In, MarshalAs(UnmanagedType.BStr)] string sCommandLineOption);
        /// <summary>
        /// Both flags are marked Optional, so COM and late-bound callers may omit them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003005E)]
        void SetStatusBarMessage([In, MarshalAs(UnmanagedType.BStr)] string sMessage, [In, Optional] bool bBeep, [In, Optional] bool bLogInHistory);
        /// <summary>
        /// The single flag is passed straight to the server, and the method returns nothing on
        /// success.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030060)]
        void Shutdown([In] bool bDoNotSaveChanges);
        /// <summary>
        /// Only sAction is required; the five string parameters after it are Optional and are all
        /// marshaled as BSTRs.
        /// </summary>
        [DispId(0x60030074), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DoAction([In, MarshalAs(UnmanagedType.BStr)] string sAction, [MarshalAs(UnmanagedType.BStr), Optional, In] string sParm1, [In, Optional, MarshalAs(UnmanagedType.BStr)] string sParm2, [MarshalAs(UnmanagedType.BStr), Optional, In] string sParm3, [Optional, In, MarshalAs(UnmanagedType.BStr)] string sParm4, [In, Optional, MarshalAs(UnmanagedType.BStr)] string sParm5);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030076)]
        void BringToFocus();
        /// <summary>
        /// The bool result comes from the server; nothing in this declaration defines what true
        /// means.
        /// </summary>
        [DispId(0x60030091), MethodImpl(MethodImplOptions.InternalCall)]
        bool RestoreIfMinimized();
    }
}
