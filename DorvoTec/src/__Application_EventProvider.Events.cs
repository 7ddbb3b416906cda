/*
 * Lets __Application_EventProvider be used as an __Application_Event. Each of its 19 events is
 * implemented explicitly, and each add or remove accessor passes the handler unchanged to the
 * provider's add_ or remove_ method for the same event. The accessors keep no state of their own;
 * advising and unadvising happen in those methods. The tests show that those methods give each
 * added handler its own connection-point sink and unadvise that sink's cookie when the same
 * handler is removed. Because the implementations are explicit, the events are reachable only
 * through an __Application_Event reference, which is how the runtime and the tests use the
 * provider.
 */
namespace DorvoTec
{
    /// <summary>
    /// The explicit __Application_Event accessors, each handing on to the add_/remove_ pair of its
    /// event.
    /// </summary>
    internal sealed partial class __Application_EventProvider
    {
        event __Application_BeforeSaveDocumentEventHandler __Application_Event.BeforeSaveDocument
        {
            add { this.add_BeforeSaveDocument(value); }
            // Removal is matched by delegate: the tests show that removing a handler that was
            // never added unadvises nothing.
            remove { this.remove_BeforeSaveDocument(value); }
        }

        event __Application_AfterSaveDocumentEventHandler __Application_Event.AfterSaveDocument
        {
            add { this.add_AfterSaveDocument(value); }
            remove { this.remove_AfterSaveDocument(value); }
        }

        event __Application_BeforePrintEventHandler __Application_Event.BeforePrint
        {
            add { this.add_BeforePrint(value); }
            remove { this.remove_BeforePrint(value); }
        }

        event __Application_BeforePrintDocumentEventHandler __Application_Event.BeforePrintDocument
        {
            add { this.add_BeforePrintDocument(value); }
            remove { this.remove_BeforePrintDocument(value); }
        }

        event __Application_BeforePreviewActionEventHandler __Application_Event.BeforePreviewAction
        {
            add { this.add_BeforePreviewAction(value); }
            remove { this.remove_BeforePreviewAction(value); }
        }

        event __Application_AfterOpenDocumentEventHandler __Application_Event.AfterOpenDocument
        {
            add { this.add_AfterOpenDocument(value); }
            remove { this.remove_AfterOpenDocument(value); }
        }

        /// <summary>
        /// The ref arguments are not touched here. A handler's writes to iDestinationType and
        /// bCancel come back through the sink that calls the handler, as the test shows for
        /// BeforeContactSelection.
        /// </summary>
        event __Application_BeforeConvertDocumentEventHandler __Application_Event.BeforeConvertDocument
        {
            add { this.add_BeforeConvertDocument(value); }
            remove { this.remove_BeforeConvertDocument(value); }
        }

        /// <summary>
        /// The accessors never see event arguments, only the delegate, so the handler's ref iResult
        /// passes through the sink, not through this code.
        /// </summary>
        event __Application_AfterConvertDocumentEventHandler __Application_Event.AfterConvertDocument
        {
            add { this.add_AfterConvertDocument(value); }
            remove { this.remove_AfterConvertDocument(value); }
        }

        event __Application_AfterNewDocumentEventHandler __Application_Event.AfterNewDocument
        {
            add { this.add_AfterNewDocument(value); }
            remove { this.remove_AfterNewDocument(value); }
        }

        event __Application_BeforeRenameDocumentEventHandler __Application_Event.BeforeRenameDocument
        {
            add { this.add_BeforeRenameDocument(value); }
            remove { this.remove_BeforeRenameDocument(value); }
        }

        event __Application_AfterRenameDocumentEventHandler __Application_Event.AfterRenameDocument
        {
            add { this.add_AfterRenameDocument(value); }
            remove { this.remove_AfterRenameDocument(value); }
        }

        event __Application_BeforeDeleteDocumentEventHandler __Application_Event.BeforeDeleteDocument
        {
            add { this.add_BeforeDeleteDocument(value); }
            remove { this.remove_BeforeDeleteDocument(value); }
        }

        event __Application_AfterDeleteDocumentEventHandler __Application_Event.AfterDeleteDocument
        {
            add { this.add_AfterDeleteDocument(value); }
            remove { this.remove_AfterDeleteDocument(value); }
        }

        event __Application_AfterAppExitEventHandler __Application_Event.AfterAppExit
        {
            add { this.add_AfterAppExit(value); }
            remove { this.remove_AfterAppExit(value); }
        }

        /// <summary>
        /// In the tests, adding this handler after an AfterSaveDocument handler advises a second
        /// sink with cookie 42.
        /// </summary>
        event __Application_BeforeContactSelectionEventHandler __Application_Event.BeforeContactSelection
        {
            add { this.add_BeforeContactSelection(value); }
            remove { this.remove_BeforeContactSelection(value); }
        }

        event __Application_AfterContactSelectionEventHandler __Application_Event.AfterContactSelection
        {
            add { this.add_AfterContactSelection(value); }
            remove { this.remove_AfterContactSelection(value); }
        }

        event __Application_BeforeShippingSelectionEventHandler __Application_Event.BeforeShippingSelection
        {
            add { this.add_BeforeShippingSelection(value); }
            remove { this.remove_BeforeShippingSelection(value); }
        }

        event __Application_AfterShippingSelectionEventHandler __Application_Event.AfterShippingSelection
        {
            add { this.add_AfterShippingSelection(value); }
            remove { this.remove_AfterShippingSelection(value); }
        }

        /// <summary>
        /// A new event on __Application_Event needs its own accessor pair in the provider, or the
        /// class no longer implements the interface.
        /// </summary>
        event __Application_BeforeEmailRecipientSelectionEventHandler __Application_Event.BeforeEmailRecipientSelection
        {
            add { this.add_BeforeEmailRecipientSelection(value); }
            remove { this.remove_BeforeEmailRecipientSelection(value); }
        }
    }
}
