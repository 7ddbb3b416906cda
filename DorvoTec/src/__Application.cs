/*
 * Declares the COM source interface whose methods the application calls to notify subscribers of
 * document, printing, selection and exit activity. Pre-action notifications pass ref parameters,
 * chiefly bCancel, so a subscriber's written value travels back to the caller. Post-action
 * notifications mostly carry a result or identifier. Managed code does not implement this
 * directly; __Application_Event and its provider map these calls to C# events.
 */
namespace DorvoTec
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch-only (InterfaceIsIDispatch) source interface for application events; the event handlers
    /// bind by DispId, so the numbers must not change.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("5F87FD1D-6A5B-4D6E-BFF3-A8C5DD72690B")]
    [ComImport]
    public interface __Application
    {
        /// <summary>
        /// PreserveSig keeps each signature exactly as declared rather than wrapping it in an
        /// HRESULT. bCancel is in and out, so a value the handler assigns is returned to the firing
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void BeforeSaveDocument([In] short iSaveAction, [In, Out] ref bool bCancel);
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterSaveDocument([In] short iResult);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void BeforePrint([In, Out] ref bool bCancel);
        /// <summary>
        /// The layout file name arrives as a BSTR; only bCancel can be written back.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforePrintDocument([In] short iPrintMethod, [In] short iLayoutType, [In, MarshalAs(UnmanagedType.BStr)] string sLayoutFileName, [In, Out] ref bool bCancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        void BeforePreviewAction([In] short iAction, [In, MarshalAs(UnmanagedType.BStr)] string sReference, [In] short iSource, [In] short iLayoutType, [In, MarshalAs(UnmanagedType.BStr)] string sLayoutFileName, [In, Out] ref bool bCancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        void AfterOpenDocument();
        /// <summary>
        /// Both parameters are ref, so a handler can change the destination type as well as cancel.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeConvertDocument([In, Out] ref short iDestinationType, [In, Out] ref bool bCancel);
        /// <summary>
        /// iResult is passed in and out, so the handler can replace the reported result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        void AfterConvertDocument([In, Out] ref short iResult);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterNewDocument([In] short iSource);
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeRenameDocument([In, MarshalAs(UnmanagedType.BStr)] string sNewDocName, [In, Out] ref bool bCancel);
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterRenameDocument([In, Out] ref short iResult);
        /// <summary>
        /// lDocID is a 32-bit int, matching a COM long.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeDeleteDocument([In] short iSource, [In] int lDocID, [In, Out] ref bool bCancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)]
        void AfterDeleteDocument([In] int lDocID, [In] short iResult);
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterAppExit();
        /// <summary>
        /// iSource is in and out, letting the handler change the source before selection proceeds.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeContactSelection([In] short iType, [In, Out] ref short iSource);
        /// <summary>
        /// DispIds continue in hex from 0x10, which is 16, through 0x13, which is 19; only the
        /// numeric value matters to dispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10)]
        void AfterContactSelection([In] short iType);
        [DispId(0x11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeShippingSelection([In, Out] ref bool bCancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
        void AfterShippingSelection([In] short iResult);
        /// <summary>
        /// Six ref parameters let a handler rewrite the To, From, CC and BCC lists and the subject,
        /// each marshaled as a BSTR. bSuppressQWAction is returned to the caller too.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
        void BeforeEmailRecipientSelection([In] short iRecipientType, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sTOList, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sFrom, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sCCList, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sBCCList, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sSubject, [In, Out] ref bool bSuppressQWAction);
    }
}
