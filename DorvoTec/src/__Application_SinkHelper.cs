namespace DorvoTec {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///A helper class that handles the conversion between .NET events and the native COM connection point methods. Users of the class instantiate one of these and
    ///register delegates to be invoked.
    ///</summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __Application_SinkHelper : __Application {
        
        // A cookie uniquely identifying the implementing application for the object. 
        public int m_dwCookie;
        
        // A delegate that is called when the event BeforeSaveDocument
        // is invoked.
        public __Application_BeforeSaveDocumentEventHandler m_BeforeSaveDocumentDelegate;

        // A delegate that is called when the event AfterSaveDocument
        // is invoked.
        public __Application_AfterSaveDocumentEventHandler m_AfterSaveDocumentDelegate;

        // A delegate that is called when the event BeforePrint
        // is invoked.
        public __Application_BeforePrintEventHandler m_BeforePrintDelegate;

        // A delegate that is called when the event BeforePrintDocument
        // is invoked.
        public __Application_BeforePrintDocumentEventHandler m_BeforePrintDocumentDelegate;

        // A delegate that is called when the event BeforePreviewAction
        // is invoked.
        public __Application_BeforePreviewActionEventHandler m_BeforePreviewActionDelegate;

        // A delegate that is called when the event AfterOpenDocument
        // is invoked.
        public __Application_AfterOpenDocumentEventHandler m_AfterOpenDocumentDelegate;

        // A delegate that is called when the event BeforeConvertDocument
        // is invoked.
        public __Application_BeforeConvertDocumentEventHandler m_BeforeConvertDocumentDelegate;

        // A delegate that is called when the event AfterConvertDocument
        // is invoked.
        public __Application_AfterConvertDocumentEventHandler m_AfterConvertDocumentDelegate;

        // A delegate that is called when the event AfterNewDocument
        // is invoked.
        public __Application_AfterNewDocumentEventHandler m_AfterNewDocumentDelegate;

        // A delegate that is called when the event BeforeRenameDocument
        // is invoked.
        public __Application_BeforeRenameDocumentEventHandler m_BeforeRenameDocumentDelegate;

        // A delegate that is called when the event AfterRenameDocument
        // is invoked.
        public __Application_AfterRenameDocumentEventHandler m_AfterRenameDocumentDelegate;

        // A delegate that is called when the event BeforeDeleteDocument
        // is invoked.
        public __Application_BeforeDeleteDocumentEventHandler m_BeforeDeleteDocumentDelegate;

        // A delegate that is called when the event AfterDeleteDocument
        // is invoked.
        public __Application_AfterDeleteDocumentEventHandler m_AfterDeleteDocumentDelegate;

        // A delegate that is called when the event AfterAppExit
        // is invoked.
        public __Application_AfterAppExitEventHandler m_AfterAppExitDelegate;

        // A delegate that is called when the event BeforeContactSelection
        // is invoked.
        public __Application_BeforeContactSelectionEventHandler m_BeforeContactSelectionDelegate;

        // A delegate that is called when the event AfterContactSelection
        // is invoked.
        public __Application_AfterContactSelectionEventHandler m_AfterContactSelectionDelegate;

        // A delegate that is called when the event BeforeShippingSelection
        // is invoked.
        public __Application_BeforeShippingSelectionEventHandler m_BeforeShippingSelectionDelegate;

        // A delegate that is called when the event AfterShippingSelection
        // is invoked.
        public __Application_AfterShippingSelectionEventHandler m_AfterShippingSelectionDelegate;

        // A delegate that is called when the event BeforeEmailRecipientSelection
        // is invoked.
        public __Application_BeforeEmailRecipientSelectionEventHandler m_BeforeEmailRecipientSelectionDelegate;
        
        /// <summary>
        /// The ref flag goes back to the caller as the handler leaves it. With no handler set it
        /// comes back unchanged.
        /// </summary>
        public void BeforeSaveDocument(short iSaveAction, ref bool bCancel) {
            // A null check guards each call because any delegate may be left unassigned, and the
            // event then returns without touching its arguments. The field is read twice, so a
            // delegate cleared on another thread between the check and the call would throw.
            if ((this.m_BeforeSaveDocumentDelegate != null)) {
                this.m_BeforeSaveDocumentDelegate(iSaveAction, ref bCancel);
            }
        }
        
        public void AfterSaveDocument(short iResult) {
            if ((this.m_AfterSaveDocumentDelegate != null)) {
                this.m_AfterSaveDocumentDelegate(iResult);
            }
        }
        
        /// <summary>
        /// This is the only print event with just a flag and no other arguments.
        /// </summary>
        public void BeforePrint(ref bool bCancel) {
            if ((this.m_BeforePrintDelegate != null)) {
                this.m_BeforePrintDelegate(ref bCancel);
            }
        }
        
        /// <summary>
        /// The string is passed to the handler as received, with no null or empty check.
        /// </summary>
        public void BeforePrintDocument(short iPrintMethod, short iLayoutType, string sLayoutFileName, ref bool bCancel) {
            if ((this.m_BeforePrintDocumentDelegate != null)) {
                this.m_BeforePrintDocumentDelegate(iPrintMethod, iLayoutType, sLayoutFileName, ref bCancel);
            }
        }
        
        /// <summary>
        /// Six arguments are forwarded in order, and only the last flag is ref.
        /// </summary>
        public void BeforePreviewAction(short iAction, string sReference, short iSource, short iLayoutType, string sLayoutFileName, ref bool bCancel) {
            if ((this.m_BeforePreviewActionDelegate != null)) {
                this.m_BeforePreviewActionDelegate(iAction, sReference, iSource, iLayoutType, sLayoutFileName, ref bCancel);
            }
        }
        
        /// <summary>
        /// Takes no arguments, so the handler gets no data with this event.
        /// </summary>
        public void AfterOpenDocument() {
            if ((this.m_AfterOpenDocumentDelegate != null)) {
                this.m_AfterOpenDocumentDelegate();
            }
        }
        
        /// <summary>
        /// Both arguments are ref, so the handler can change the short as well as the flag. The
        /// caller sees those values after the call.
        /// </summary>
        public void BeforeConvertDocument(ref short iDestinationType, ref bool bCancel) {
            if ((this.m_BeforeConvertDocumentDelegate != null)) {
                this.m_BeforeConvertDocumentDelegate(ref iDestinationType, ref bCancel);
            }
        }
        
        /// <summary>
        /// The short is ref here, unlike AfterSaveDocument and AfterNewDocument, so a handler can
        /// write it back.
        /// </summary>
        public void AfterConvertDocument(ref short iResult) {
            if ((this.m_AfterConvertDocumentDelegate != null)) {
                this.m_AfterConvertDocumentDelegate(ref iResult);
            }
        }
        
        public void AfterNewDocument(short iSource) {
            if ((this.m_AfterNewDocumentDelegate != null)) {
                this.m_AfterNewDocumentDelegate(iSource);
            }
        }
        
        public void BeforeRenameDocument(string sNewDocName, ref bool bCancel) {
            if ((this.m_BeforeRenameDocumentDelegate != null)) {
                this.m_BeforeRenameDocumentDelegate(sNewDocName, ref bCancel);
            }
        }
        
        /// <summary>
        /// As with AfterConvertDocument, the short is ref and any change the handler makes is
        /// returned to the caller.
        /// </summary>
        public void AfterRenameDocument(ref short iResult) {
            if ((this.m_AfterRenameDocumentDelegate != null)) {
                this.m_AfterRenameDocumentDelegate(ref iResult);
            }
        }
        
        /// <summary>
        /// The int and short are inputs only, and only the last flag is returned.
        /// AfterDeleteDocument takes the same two types in the opposite order, int before short.
        /// </summary>
        public void BeforeDeleteDocument(short iSource, int lDocID, ref bool bCancel) {
            if ((this.m_BeforeDeleteDocumentDelegate != null)) {
                this.m_BeforeDeleteDocumentDelegate(iSource, lDocID, ref bCancel);
            }
        }
        
        /// <summary>
        /// Argument order is int then short, the reverse of BeforeDeleteDocument. Both go straight
        /// through to the delegate in the order received.
        /// </summary>
        public void AfterDeleteDocument(int lDocID, short iResult) {
            if ((this.m_AfterDeleteDocumentDelegate != null)) {
                this.m_AfterDeleteDocumentDelegate(lDocID, iResult);
            }
        }
        
        /// <summary>
        /// Takes no arguments. The call is skipped when no delegate is assigned.
        /// </summary>
        public void AfterAppExit() {
            if ((this.m_AfterAppExitDelegate != null)) {
                this.m_AfterAppExitDelegate();
            }
        }
        
        /// <summary>
        /// The second short is ref, so the handler can hand a value back. The first is passed in
        /// only.
        /// </summary>
        public void BeforeContactSelection(short iType, ref short iSource) {
            if ((this.m_BeforeContactSelectionDelegate != null)) {
                this.m_BeforeContactSelectionDelegate(iType, ref iSource);
            }
        }
        
        public void AfterContactSelection(short iType) {
            if ((this.m_AfterContactSelectionDelegate != null)) {
                this.m_AfterContactSelectionDelegate(iType);
            }
        }
        
        /// <summary>
        /// Only the flag is passed in, and it is returned as the handler leaves it.
        /// </summary>
        public void BeforeShippingSelection(ref bool bCancel) {
            if ((this.m_BeforeShippingSelectionDelegate != null)) {
                this.m_BeforeShippingSelectionDelegate(ref bCancel);
            }
        }
        
        public void AfterShippingSelection(short iResult) {
            if ((this.m_AfterShippingSelectionDelegate != null)) {
                this.m_AfterShippingSelectionDelegate(iResult);
            }
        }
        
        /// <summary>
        /// All five strings and the flag are ref parameters. Whatever the handler assigns to them
        /// is passed back to the caller, and with no handler they come back as they were received.
        /// </summary>
        public void BeforeEmailRecipientSelection(short iRecipientType, ref string sTOList, ref string sFrom, ref string sCCList, ref string sBCCList, ref string sSubject, ref bool bSuppressQWAction) {
            if ((this.m_BeforeEmailRecipientSelectionDelegate != null)) {
                this.m_BeforeEmailRecipientSelectionDelegate(iRecipientType, ref sTOList, ref sFrom, ref sCCList, ref sBCCList, ref sSubject, ref bSuppressQWAction);
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create the sink. Every field starts at zero
        /// or null, so each event is ignored until someone assigns its delegate.
        /// </summary>
        internal __Application_SinkHelper() {
            // Zero means this sink is not advised on a connection point yet. The cookie from
            // advising is kept here, because the same cookie is needed later to unadvise.
            this.m_dwCookie = 0;
            this.m_BeforeSaveDocumentDelegate = null;
            this.m_AfterSaveDocumentDelegate = null;
            this.m_BeforePrintDelegate = null;
            this.m_BeforePrintDocumentDelegate = null;
            this.m_BeforePreviewActionDelegate = null;
            this.m_AfterOpenDocumentDelegate = null;
            this.m_BeforeConvertDocumentDelegate = null;
            this.m_AfterConvertDocumentDelegate = null;
            this.m_AfterNewDocumentDelegate = null;
            this.m_BeforeRenameDocumentDelegate = null;
            this.m_AfterRenameDocumentDelegate = null;
            this.m_BeforeDeleteDocumentDelegate = null;
            this.m_AfterDeleteDocumentDelegate = null;
            this.m_AfterAppExitDelegate = null;
            this.m_BeforeContactSelectionDelegate = null;
            this.m_AfterContactSelectionDelegate = null;
            this.m_BeforeShippingSelectionDelegate = null;
            this.m_AfterShippingSelectionDelegate = null;
            this.m_BeforeEmailRecipientSelectionDelegate = null;
        }
    }
}
