namespace DorvoTec
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Delegates are not COM-visible; they exist only for .NET subscribers to the event sink.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_AfterAppExitEventHandler();

    [ComVisible(false)]
    public delegate void __Application_AfterContactSelectionEventHandler([In] short iType);

    /// <summary>
    /// Keeps ref on iResult to match the event signature, so handlers can write a value back.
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

    [ComVisible(false)]
    public delegate void __Application_BeforeContactSelectionEventHandler([In] short iType, [In, Out] ref short iSource);

    /// <summary>
    /// Both parameters are ref, mirroring BeforeConvertDocument: a handler can change the
    /// destination type or cancel.
    /// </summary>
    [ComVisible(false)]
    public delegate void __Application_BeforeConvertDocumentEventHandler([In, Out] ref short iDestinationType, [In, Out] ref bool bCancel);
}
