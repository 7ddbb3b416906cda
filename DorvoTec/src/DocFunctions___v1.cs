/*
 * Declares a hidden COM interface through which managed code drives documents in an unmanaged
 * host: it creates, opens, saves, prints, closes and recalculates them, switches the active
 * document or tab, and reads or writes named header values. The interface is marked ComImport and
 * no member uses PreserveSig, so the runtime forwards every call to the COM object. A failing
 * HRESULT surfaces as a COMException, and the short each method returns is that call's retval.
 * Nothing is held on the managed side; each member goes straight to the wrapped object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DorvoTec
{
	/// <summary>
	/// Members must not be reordered, inserted or removed, because early-bound calls use the vtable
	/// slot set by declaration order, not by DispId value. The DispIds are used only for late-bound
	/// dispatch.
	/// </summary>
	[ComImport]
	[Guid("E2703B4B-CC59-11D9-862D-0002B387F5BC")]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public interface DocFunctions___v1
	{
		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentRecalculate();

		[DispId(1610809348)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentClose();

		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentNew([In][MarshalAs(UnmanagedType.BStr)] string sDocType);

		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentNewFromTemplate([In][MarshalAs(UnmanagedType.BStr)] string sTemplateDocumentName);

		[DispId(1610809351)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short ExportToDTFFile([In][MarshalAs(UnmanagedType.BStr)] string sDocNo);

		[DispId(1610809352)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short SetActiveTab([In] short iTab);

		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short SetActiveDocumentIndex([In] short iDocumentIndex);

		[DispId(1610809354)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short RefreshDisplay();

		/// <summary>
		/// vValue is marshaled as a VARIANT, so the runtime type of the boxed .NET value decides
		/// which variant type the host receives.
		/// </summary>
		[DispId(1610809355)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short SetDocumentHeaderValue([In][MarshalAs(UnmanagedType.BStr)] string sValueName, [In][MarshalAs(UnmanagedType.Struct)] object vValue, [In] bool bRefreshDisplay);

		[DispId(1745027074)]
		short DocumentChanged
		{
			[DispId(1745027074)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		[DispId(1745027073)]
		short DocumentOpenCount
		{
			[DispId(1745027073)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		[DispId(1610809356)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentOpen([In][MarshalAs(UnmanagedType.BStr)] string sSearchField, [In][MarshalAs(UnmanagedType.Struct)] object SearchValue);

		[DispId(1610809357)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object GetDocumentHeaderValue([In][MarshalAs(UnmanagedType.BStr)] string sValueName);

		[DispId(1745027072)]
		short GetActiveDocumentIndex
		{
			[DispId(1745027072)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// sPrinterName carries [Optional], so callers may leave it out. Every other string
		/// argument is passed as a BSTR.
		/// </summary>
		[DispId(1610809358)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentPrint([In][MarshalAs(UnmanagedType.BStr)] string sLayoutFileName, [In][MarshalAs(UnmanagedType.BStr)] string sCoverPageFileName, [In][MarshalAs(UnmanagedType.BStr)] string sCoverPageMessageText, [In] short iPrintMethod, [In][MarshalAs(UnmanagedType.BStr)] string sSpecSheetList, [In][MarshalAs(UnmanagedType.BStr)] string sLiteratureList, [In] bool bPromptBeforePrintingPDFFiles, [Optional][In][MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		[DispId(1610809361)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string DocumentInUseBy([In][MarshalAs(UnmanagedType.BStr)] string sDocNo);

		[DispId(1610809362)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentSave();

		[DispId(1610809364)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DocumentSaveAsNextRevision([In] bool bDeletePreviousRevision);
	}
}
