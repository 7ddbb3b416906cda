// Stand-in for DorvoTec, the quoting program, which can't be had here. It holds one quote's header
// values (starting from Quote.txt beside this assembly) and shows them in a small window whose
// buttons raise DorvoTec's events. Members that LansaTro does not call throw NotSupportedException.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using DorvoTec;

namespace DorvoTecStandIn
{
    [ProgId("DorvoTec.Application")]
    public class DorvoTecApplication : DorvoTec.Application
    {
        private readonly Quote quote = new Quote();
        public readonly DorvoTecWindow Window;

        public DorvoTecApplication()
        {
            var file = Path.Combine(Path.GetDirectoryName(typeof(DorvoTecApplication).Assembly.Location), "Quote.txt");
            foreach (var line in File.ReadAllLines(file))
            {
                var at = line.IndexOf('=');
                if (at > 0) quote.Header[line.Substring(0, at)] = line.Substring(at + 1);
            }
            Window = new DorvoTecWindow(this, quote);
            Window.Show();
        }

        public DorvoTec.DocFunctions DocFunctions => quote;

        public void SetStatusBarMessage(string sMessage, bool bBeep = false, bool bLogInHistory = false)
        {
            Window.StatusBar.Text = sMessage;
        }

#pragma warning disable CS0067 // DorvoTec's other events: the stand-in never raises them.
        /// <summary>
        /// Handlers added here are stored in this object's own event fields and called directly by
        /// SaveQuote, PickContact and Exit. With the real DorvoTec COM object, the runtime instead
        /// routes each += through __Application_EventProvider, which advises a connection-point
        /// sink per handler.
        /// </summary>
        public event __Application_BeforeSaveDocumentEventHandler BeforeSaveDocument;
        public event __Application_AfterSaveDocumentEventHandler AfterSaveDocument;
        public event __Application_BeforePrintEventHandler BeforePrint;
        public event __Application_BeforePrintDocumentEventHandler BeforePrintDocument;
        public event __Application_BeforePreviewActionEventHandler BeforePreviewAction;
        public event __Application_AfterOpenDocumentEventHandler AfterOpenDocument;
        public event __Application_BeforeConvertDocumentEventHandler BeforeConvertDocument;
        public event __Application_AfterConvertDocumentEventHandler AfterConvertDocument;
        public event __Application_AfterNewDocumentEventHandler AfterNewDocument;
        public event __Application_BeforeRenameDocumentEventHandler BeforeRenameDocument;
        public event __Application_AfterRenameDocumentEventHandler AfterRenameDocument;
        public event __Application_BeforeDeleteDocumentEventHandler BeforeDeleteDocument;
        public event __Application_AfterDeleteDocumentEventHandler AfterDeleteDocument;
        public event __Application_AfterAppExitEventHandler AfterAppExit;
        public event __Application_BeforeContactSelectionEventHandler BeforeContactSelection;
        public event __Application_AfterContactSelectionEventHandler AfterContactSelection;
        public event __Application_BeforeShippingSelectionEventHandler BeforeShippingSelection;
        public event __Application_AfterShippingSelectionEventHandler AfterShippingSelection;
        public event __Application_BeforeEmailRecipientSelectionEventHandler BeforeEmailRecipientSelection;
#pragma warning restore CS0067

        public void SaveQuote()
        {
            quote.DocumentSave();
            AfterSaveDocument?.Invoke(0);
        }

        public void PickContact()
        {
            short source = 0;
            BeforeContactSelection?.Invoke(1, ref source);
        }

        public void Exit()
        {
            AfterAppExit?.Invoke();
        }

        public string GetMacro(string sMacroName) => throw new NotSupportedException();
        public string GetUserINIFileName(string sUserName) => throw new NotSupportedException();
        public string RunCommandLineOption(string sCommandLineOption) => throw new NotSupportedException();
        public DorvoTec.ProductDatabases ProductDatabases => throw new NotSupportedException();
        public DorvoTec.ItemFunctions ItemFunctions => throw new NotSupportedException();
        public string InstallationPath => throw new NotSupportedException();
        public void Shutdown(bool bDoNotSaveChanges) => throw new NotSupportedException();
        public DorvoTec.Users Users => throw new NotSupportedException();
        public string VersionMajor => throw new NotSupportedException();
        public string VersionMinor => throw new NotSupportedException();
        public string DoAction(string sAction, string sParm1 = null, string sParm2 = null, string sParm3 = null, string sParm4 = null, string sParm5 = null) => throw new NotSupportedException();
        public void BringToFocus() => throw new NotSupportedException();
        public bool RestoreIfMinimized() => throw new NotSupportedException();
    }

    /// <summary>The one quote: its header values, open or closed, and the values last saved.</summary>
    public class Quote : DorvoTec.DocFunctions
    {
        public readonly Dictionary<string, object> Header = new Dictionary<string, object>();
        public Dictionary<string, object> Saved = new Dictionary<string, object>();
        public bool IsOpen = true;
        public event Action Changed;

        public short GetActiveDocumentIndex => (short)(IsOpen ? 0 : -1);

        public object GetDocumentHeaderValue(string sValueName)
        {
            return Header.TryGetValue(sValueName, out var value) ? value : "";
        }

        public short SetDocumentHeaderValue(string sValueName, object vValue, bool bRefreshDisplay)
        {
            Header[sValueName] = vValue;
            Changed?.Invoke();
            return 0;
        }

        public short DocumentSave()
        {
            Saved = new Dictionary<string, object>(Header);
            Changed?.Invoke();
            return 0;
        }

        public short DocumentRecalculate() => throw new NotSupportedException();
        public short DocumentClose() => throw new NotSupportedException();
        public short DocumentNew(string sDocType) => throw new NotSupportedException();
        public short DocumentNewFromTemplate(string sTemplateDocumentName) => throw new NotSupportedException();
        public short ExportToDTFFile(string sDocNo) => throw new NotSupportedException();
        public short SetActiveTab(short iTab) => throw new NotSupportedException();
        public short SetActiveDocumentIndex(short iDocumentIndex) => throw new NotSupportedException();
        public short RefreshDisplay() => throw new NotSupportedException();
        public short DocumentChanged => throw new NotSupportedException();
        public short DocumentOpenCount => throw new NotSupportedException();
        public short DocumentOpen(string sSearchField, object SearchValue) => throw new NotSupportedException();
        public short DocumentPrint(string sLayoutFileName, string sCoverPageFileName, string sCoverPageMessageText, short iPrintMethod, string sSpecSheetList, string sLiteratureList, bool bPromptBeforePrintingPDFFiles, string sPrinterName) => throw new NotSupportedException();
        public string DocumentInUseBy(string sDocNo) => throw new NotSupportedException();
        public short DocumentSaveAsNextRevision(bool bDeletePreviousRevision) => throw new NotSupportedException();
    }
}
