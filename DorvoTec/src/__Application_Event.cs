/*
 * Gives managed code ordinary C# events for the application's COM notifications. Each delegate
 * carries the same parameter list and marshaling as the matching __Application dispatch method.
 * The __Application_Event interface ties every event to that source through its event provider.
 * Where a delegate takes ref parameters, values a handler assigns travel back to the COM object
 * that raised the event.
 */
namespace DorvoTec
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComVisible(false) keeps these delegates out of any exported type library; they exist only
    /// for managed subscribers.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_AfterAppExitEventHandler();

    [ComVisible(false)]
    public delegate void __Application_AfterContactSelectionEventHandler([In] short iType);

    /// <summary>
    /// ref short lets the handler overwrite the result the COM side sees after the event returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_AfterConvertDocumentEventHandler([In, Out] ref short iResult);

    [ComVisible(false)]
    public delegate void __Application_AfterDeleteDocumentEventHandler([In] int lDocID, [In] short iResult);

    [ComVisible(false)]
    public delegate void __Application_AfterNewDocumentEventHandler([In] short iSource);

    [ComVisible(false)]
    public delegate void __Application_AfterOpenDocumentEventHandler();

    [ComVisible(false)]
    public delegate void __Application_AfterRenameDocumentEventHandler([In, Out] ref short iResult);

    [ComVisible(false)]
    public delegate void __Application_AfterSaveDocumentEventHandler([In] short iResult);

    [ComVisible(false)]
    public delegate void __Application_AfterShippingSelectionEventHandler([In] short iResult);

    /// <summary>
    /// iSource is ref, so the handler can substitute a different source value.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_BeforeContactSelectionEventHandler([In] short iType, [In, Out] ref short iSource);

    /// <summary>
    /// Both the destination type and the cancel flag flow back to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_BeforeConvertDocumentEventHandler([In, Out] ref short iDestinationType, [In, Out] ref bool bCancel);

    /// <summary>
    /// The two strings arrive as BSTRs converted to managed strings; only bCancel is returned.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_BeforePreviewActionEventHandler([In] short iAction, [In, MarshalAs(UnmanagedType.BStr)] string sReference, [In] short iSource, [In] short iLayoutType, [In, MarshalAs(UnmanagedType.BStr)] string sLayoutFileName, [In, Out] ref bool bCancel);

    [ComVisible(false)]
    public delegate void __Application_BeforeRenameDocumentEventHandler([In, MarshalAs(UnmanagedType.BStr)] string sNewDocName, [In, Out] ref bool bCancel);

    /// <summary>
    /// Every ref string is marshaled back as a BSTR, so an assigned null or edited list reaches the
    /// caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_BeforeEmailRecipientSelectionEventHandler([In] short iRecipientType, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sTOList, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sFrom, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sCCList, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sBCCList, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sSubject, [In, Out] ref bool bSuppressQWAction);

    /// <summary>
    /// The .NET side of the __Application source interface: the runtime hands a COM object's
    /// subscriptions to __Application_EventProvider, which advises one sink helper per handler.
    /// </summary>
    [ComEventInterface(typeof(__Application), typeof(__Application_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __Application_Event
    {
        /// <summary>
        /// Each event shares its name with a method of __Application, so a handler added here runs
        /// when the source calls that DispId.
        /// </summary>
        event __Application_BeforeSaveDocumentEventHandler BeforeSaveDocument;
        event __Application_AfterSaveDocumentEventHandler AfterSaveDocument;
        event __Application_BeforePrintEventHandler BeforePrint;
        event __Application_BeforePrintDocumentEventHandler BeforePrintDocument;
        event __Application_BeforePreviewActionEventHandler BeforePreviewAction;
        event __Application_AfterOpenDocumentEventHandler AfterOpenDocument;
        event __Application_BeforeConvertDocumentEventHandler BeforeConvertDocument;
        event __Application_AfterConvertDocumentEventHandler AfterConvertDocument;
        event __Application_AfterNewDocumentEventHandler AfterNewDocument;
        event __Application_BeforeRenameDocumentEventHandler BeforeRenameDocument;
        event __Application_AfterRenameDocumentEventHandler AfterRenameDocument;
        event __Application_BeforeDeleteDocumentEventHandler BeforeDeleteDocument;
        event __Application_AfterDeleteDocumentEventHandler AfterDeleteDocument;
        /// <summary>
        /// AfterAppExit carries no arguments, so handlers get no result or cancel flag.
        /// </summary>
        event __Application_AfterAppExitEventHandler AfterAppExit;
        event __Application_BeforeContactSelectionEventHandler BeforeContactSelection;
        event __Application_AfterContactSelectionEventHandler AfterContactSelection;
        event __Application_BeforeShippingSelectionEventHandler BeforeShippingSelection;
        event __Application_AfterShippingSelectionEventHandler AfterShippingSelection;
        /// <summary>
        /// Like the other events, a handler added here is subscribed through
        /// __Application_EventProvider rather than by this interface itself.
        /// </summary>
        event __Application_BeforeEmailRecipientSelectionEventHandler BeforeEmailRecipientSelection;
    }
}
