/*
 * Gives managed code a typed view of a COM application object, with no logic of its own in managed
 * code. It declares three hidden interfaces that share one member list and one set of dispatch ids
 * and differ only in GUID, plus a creatable class that binds those members and a set of events.
 * Every body is supplied by the runtime, which forwards each call to the COM object. Strings cross
 * as BSTRs, and the object-valued properties come back as wrapped interface pointers. Optional
 * parameters that a C# caller leaves out arrive as false or null.
 */
#pragma warning disable CS1591

namespace DorvoTec
{
    using sys = System;
    
    
    /// <summary>
    /// Marked hidden, so type-library browsers do not list it. With no InterfaceType attribute it
    /// is treated as dual, so callers can bind early through the vtable or late through the
    /// dispatch ids. The vtable slot order follows declaration order. Reordering, inserting or
    /// removing a member here shifts every later slot and sends early-bound calls to the wrong
    /// member, even though the dispatch ids stay the same.
    /// </summary>
    [sys.Runtime.InteropServices.ComImportAttribute()]
    [sys.Runtime.InteropServices.GuidAttribute("BF3F4613-AFF4-446A-AC43-C3662696FF48")]
    [sys.Runtime.InteropServices.TypeLibTypeAttribute(sys.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface Application___v1
    {
        
        /// <summary>
        /// The name goes in as an in-only BSTR, and the BSTR returned is turned into a new managed
        /// string. A null name is passed across as a null BSTR.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809435)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetMacro([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMacroName);
        
        /// <summary>
        /// InAttribute limits marshaling to the caller-to-callee direction, so no change the COM
        /// side makes to the argument comes back; only the return value carries data out.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809436)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetUserINIFileName([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sUserName);
        
        /// <summary>
        /// Passes one option string through and returns the application's string as is. The managed
        /// side does not parse either one.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809437)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string RunCommandLineOption([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sCommandLineOption);
        
        /// <summary>
        /// Both flags carry OptionalAttribute with no default value, so a C# caller may leave them
        /// out and the compiler passes false for each. In COM interop a bool crosses as a
        /// VARIANT_BOOL by default. The message itself must always be supplied.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809438)]
        void SetStatusBarMessage([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMessage, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bBeep, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bLogInHistory);
        
        /// <summary>
        /// Read-only: only a getter is declared, so assigning to this property does not compile.
        /// The property and its accessor carry the same dispatch id, so a late-bound property-get
        /// resolves to this member.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
        DorvoTec.ProductDatabases ProductDatabases
        {
            // The accessor takes its own vtable slot at this position, so it counts toward the
            // declaration-order layout. The result is marshaled as an interface pointer and
            // wrapped in a runtime-callable wrapper typed as ProductDatabases.
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Property dispatch ids go down by one with each property declared, from ProductDatabases
        /// through VersionMinor. A new property needs an id that none of these already uses.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
        DorvoTec.DocFunctions DocFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Each read makes a COM call and wraps whatever interface pointer the COM side returns for
        /// that call.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
        DorvoTec.ItemFunctions ItemFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// The only string property above the version pair, marshaled as a BSTR. Each read makes a
        /// COM call and builds a new managed string.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
        string InstallationPath
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Unlike the flags of SetStatusBarMessage, bDoNotSaveChanges has no OptionalAttribute, so
        /// every caller must pass it. Its slot is taken at this point, between property accessors,
        /// so moving it relative to the properties changes the vtable layout. Its dispatch id
        /// belongs with the method ids, not the property ids.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809440)]
        void Shutdown([sys.Runtime.InteropServices.InAttribute()] bool bDoNotSaveChanges);
        
        /// <summary>
        /// The returned wrapper holds a reference on its COM object until the garbage collector
        /// releases it or Marshal.ReleaseComObject is called on it.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
        DorvoTec.Users Users
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// The version comes back as text, not a number, so comparing versions requires parsing. An
        /// ordinal string comparison puts "10" before "9".
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
        string VersionMajor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read by its own COM call, separate from VersionMajor, so a caller that combines the two
        /// makes two round trips.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
        string VersionMinor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Only sAction is required. The five parameter strings are optional with no default value,
        /// so any that a C# caller leaves out are passed as null and reach the COM side as null
        /// BSTRs. For example, DoAction(a, b) sends b as sParm1 and null for sParm2 through sParm5.
        /// To set sParm3 alone, pass it by name.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809460)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string DoAction([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sAction, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm1, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm2, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm3, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm4, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm5);
        
        /// <summary>
        /// Takes no arguments and returns nothing. A failure shows up only as a failed HRESULT,
        /// which the runtime raises as an exception because the signature does not preserve it.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809462)]
        void BringToFocus();
        
        /// <summary>
        /// The bool result arrives as a VARIANT_BOOL and is converted to a managed bool. This is
        /// the last slot in the interface, so appending after it is the only change that leaves
        /// every earlier slot in place.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809489)]
        bool RestoreIfMinimized();
    }
    
    /// <summary>
    /// Same members, order and dispatch ids as Application___v1, with only the GUID different.
    /// Casting a COM object to this type succeeds only if the object answers QueryInterface for
    /// this GUID; otherwise the cast throws InvalidCastException. Keep the three interfaces in
    /// step, because a change in order or signature to one of them alone leaves their layouts
    /// different.
    /// </summary>
    [sys.Runtime.InteropServices.ComImportAttribute()]
    [sys.Runtime.InteropServices.GuidAttribute("B81E7828-561F-4A33-93F6-6B0E1B97459A")]
    [sys.Runtime.InteropServices.TypeLibTypeAttribute(sys.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface Application___v2
    {
        
        /// <summary>
        /// The dispatch id matches the same method in the other two interfaces, so a late-bound
        /// call uses one id whichever of the three interfaces the caller holds.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809435)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetMacro([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMacroName);
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809436)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetUserINIFileName([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sUserName);
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809437)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string RunCommandLineOption([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sCommandLineOption);
        
        /// <summary>
        /// A flag left out by the caller still goes across as false. Through this signature the COM
        /// side cannot tell an omitted flag from one set to false.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809438)]
        void SetStatusBarMessage([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMessage, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bBeep, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bLogInHistory);
        
        /// <summary>
        /// Each object property here keeps the accessor attributes it has in Application___v1,
        /// including interface-pointer marshaling for the result.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
        DorvoTec.ProductDatabases ProductDatabases
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
        DorvoTec.DocFunctions DocFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
        DorvoTec.ItemFunctions ItemFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
        string InstallationPath
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The slot position of Shutdown, between InstallationPath and Users, must be the same here
        /// as in the other two interfaces for early-bound calls to line up.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809440)]
        void Shutdown([sys.Runtime.InteropServices.InAttribute()] bool bDoNotSaveChanges);
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
        DorvoTec.Users Users
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
        string VersionMajor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
        string VersionMinor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The optional strings become null rather than a missing-argument marker, so to the COM
        /// side a null passed on purpose and an omitted argument look the same.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809460)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string DoAction([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sAction, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm1, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm2, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm3, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm4, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm5);
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809462)]
        void BringToFocus();
        
        /// <summary>
        /// Keeps the same dispatch id as in Application___v1, so late-bound calls do not depend on
        /// which of the two interfaces was used.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809489)]
        bool RestoreIfMinimized();
    }
    
    /// <summary>
    /// A third copy of the same member list under its own GUID. The class below does not list any
    /// of the three interfaces in its base list, so reaching one of them means casting a COM object
    /// that supports its GUID.
    /// </summary>
    [sys.Runtime.InteropServices.ComImportAttribute()]
    [sys.Runtime.InteropServices.GuidAttribute("275257B6-7C43-11D9-862D-0002B387F5BC")]
    [sys.Runtime.InteropServices.TypeLibTypeAttribute(sys.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface Application___v0
    {
        
        /// <summary>
        /// Like every string member of these interfaces, it marshals both the argument and the
        /// result as BSTRs.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809435)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetMacro([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMacroName);
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809436)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetUserINIFileName([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sUserName);
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809437)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string RunCommandLineOption([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sCommandLineOption);
        
        /// <summary>
        /// Omitted flags default to false here just as in the other two interfaces.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809438)]
        void SetStatusBarMessage([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMessage, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bBeep, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bLogInHistory);
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
        DorvoTec.ProductDatabases ProductDatabases
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
        DorvoTec.DocFunctions DocFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
        DorvoTec.ItemFunctions ItemFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
        string InstallationPath
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The required bool and this slot position match Shutdown in the other two interfaces.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809440)]
        void Shutdown([sys.Runtime.InteropServices.InAttribute()] bool bDoNotSaveChanges);
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
        DorvoTec.Users Users
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
        string VersionMajor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
        string VersionMinor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Up to five trailing strings may be left out. Each omitted one is sent as null, in the
        /// same positions as in the other interfaces.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809460)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        string DoAction([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sAction, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm1, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm2, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm3, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm4, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm5);
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809462)]
        void BringToFocus();
        
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809489)]
        bool RestoreIfMinimized();
    }
    
    /// <summary>
    /// Creating this class with new asks COM to create the object registered under this GUID as its
    /// class id, and the runtime wraps the result. Creation fails with a COMException if that class
    /// id is not registered. ClassInterfaceType.None means no extra class interface is exposed, so
    /// calls reach the object only through the interfaces in the base list. The ComSourceInterfaces
    /// string names the outgoing event interface as a null-separated list ending in a double null,
    /// and the events below are connected through it.
    /// </summary>
    [sys.Runtime.InteropServices.ComImportAttribute()]
    [sys.Runtime.InteropServices.ClassInterfaceAttribute(sys.Runtime.InteropServices.ClassInterfaceType.None)]
    [sys.Runtime.InteropServices.ComSourceInterfacesAttribute("DorvoTec.__Application\0\0")]
    [sys.Runtime.InteropServices.GuidAttribute("275257B7-7C43-11D9-862D-0002B387F5BC")]
    public class ApplicationClass : _Application, Application, __Application_Event
    {
        
        /// <summary>
        /// Class members are virtual extern, with bodies supplied by the runtime. Each call is
        /// forwarded to the COM object through the interface member it implements.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809435)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetMacro([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMacroName);

        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809436)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetUserINIFileName([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sUserName);

        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809437)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string RunCommandLineOption([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sCommandLineOption);

        /// <summary>
        /// Called through the class, the flags behave as in the interfaces: omitted flags are sent
        /// as false.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809438)]
        public virtual extern void SetStatusBarMessage([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sMessage, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bBeep, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] bool bLogInHistory);

        /// <summary>
        /// bDoNotSaveChanges is required here as well; the class version has no optional form.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809440)]
        public virtual extern void Shutdown([sys.Runtime.InteropServices.InAttribute()] bool bDoNotSaveChanges);

        /// <summary>
        /// Same optional-string handling as the interface declarations: trailing arguments left out
        /// arrive as null BSTRs.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809460)]
        [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DoAction([sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sAction, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm1, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm2, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm3, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm4, [sys.Runtime.InteropServices.InAttribute()] [sys.Runtime.InteropServices.OptionalAttribute()] [sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)] string sParm5);

        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809462)]
        public virtual extern void BringToFocus();

        /// <summary>
        /// The result is converted from VARIANT_BOOL to bool as in the interface versions.
        /// </summary>
        [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [sys.Runtime.InteropServices.DispIdAttribute(1610809489)]
        public virtual extern bool RestoreIfMinimized();

        /// <summary>
        /// The properties here are declared after the methods, the reverse of the interfaces above.
        /// Calls go through interface mapping, so the member order inside this class does not set
        /// any vtable layout.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
        public virtual extern DorvoTec.ProductDatabases ProductDatabases
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027144)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
        public virtual extern DorvoTec.DocFunctions DocFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027143)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
        public virtual extern DorvoTec.ItemFunctions ItemFunctions
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027142)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Each read makes a COM call and builds a new managed string, so reading it repeatedly
        /// repeats the round trip.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
        public virtual extern string InstallationPath
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027141)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }

        [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
        public virtual extern DorvoTec.Users Users
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027140)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Returned as text. Callers that need a number must parse it themselves.
        /// </summary>
        [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
        public virtual extern string VersionMajor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027139)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }

        [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
        public virtual extern string VersionMinor
        {
            [sys.Runtime.CompilerServices.MethodImplAttribute(sys.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [sys.Runtime.InteropServices.DispIdAttribute(1745027138)]
            [return: sys.Runtime.InteropServices.MarshalAs(sys.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }

        /// <summary>
        /// Subscribing a handler to any of these events goes through __Application_Event, which
        /// connects a sink to the COM object's event source, and removing the handler disconnects
        /// it. The parameters of each handler are set by its delegate type, not by this class.
        /// </summary>
        public virtual extern event DorvoTec.__Application_BeforeSaveDocumentEventHandler BeforeSaveDocument;
        public virtual extern event DorvoTec.__Application_AfterSaveDocumentEventHandler AfterSaveDocument;
        /// <summary>
        /// BeforePrint, BeforePrintDocument and BeforePreviewAction have no After counterpart in
        /// this class, so they cannot bracket an operation the way the save, convert, rename and
        /// delete pairs can.
        /// </summary>
        public virtual extern event DorvoTec.__Application_BeforePrintEventHandler BeforePrint;
        public virtual extern event DorvoTec.__Application_BeforePrintDocumentEventHandler BeforePrintDocument;
        public virtual extern event DorvoTec.__Application_BeforePreviewActionEventHandler BeforePreviewAction;
        /// <summary>
        /// AfterOpenDocument and AfterNewDocument have no Before counterpart here, so a handler
        /// sees only the state after the document exists.
        /// </summary>
        public virtual extern event DorvoTec.__Application_AfterOpenDocumentEventHandler AfterOpenDocument;
        public virtual extern event DorvoTec.__Application_BeforeConvertDocumentEventHandler BeforeConvertDocument;
        public virtual extern event DorvoTec.__Application_AfterConvertDocumentEventHandler AfterConvertDocument;
        public virtual extern event DorvoTec.__Application_AfterNewDocumentEventHandler AfterNewDocument;
        public virtual extern event DorvoTec.__Application_BeforeRenameDocumentEventHandler BeforeRenameDocument;
        public virtual extern event DorvoTec.__Application_AfterRenameDocumentEventHandler AfterRenameDocument;
        public virtual extern event DorvoTec.__Application_BeforeDeleteDocumentEventHandler BeforeDeleteDocument;
        public virtual extern event DorvoTec.__Application_AfterDeleteDocumentEventHandler AfterDeleteDocument;
        /// <summary>
        /// Application exit is reported only after the fact; this class declares no Before event
        /// for it.
        /// </summary>
        public virtual extern event DorvoTec.__Application_AfterAppExitEventHandler AfterAppExit;
        /// <summary>
        /// The contact and shipping selections each have a Before and an After event, so a
        /// subscriber can pair a change with its result.
        /// </summary>
        public virtual extern event DorvoTec.__Application_BeforeContactSelectionEventHandler BeforeContactSelection;
        public virtual extern event DorvoTec.__Application_AfterContactSelectionEventHandler AfterContactSelection;
        public virtual extern event DorvoTec.__Application_BeforeShippingSelectionEventHandler BeforeShippingSelection;
        public virtual extern event DorvoTec.__Application_AfterShippingSelectionEventHandler AfterShippingSelection;
        /// <summary>
        /// The last event declared. It has no After partner in this class, unlike the contact and
        /// shipping selections above it.
        /// </summary>
        public virtual extern event DorvoTec.__Application_BeforeEmailRecipientSelectionEventHandler BeforeEmailRecipientSelection;
    }
}

#pragma warning restore CS1591
