/*
 * Declares managed views of objects from a COM server so .NET code can reach them through runtime
 * callable wrappers: two hidden interfaces and one creatable class. No member has a managed body;
 * each is marked for the runtime to forward to the COM object, matched by its DispId. Strings
 * cross as BSTR, object values as VARIANT, bools as VARIANT_BOOL, and the line-item list comes
 * back as a VBA Collection. Callers get an interface by casting a server object to it, and no
 * state is held on the managed side.
 */
namespace DorvoTec
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using VBA;

    /// <summary>
    /// TypeLibType FHidden hides this version interface and every member is bound by DispId, so the
    /// DispId values, not the C# member order or names, must match the server's type library.
    /// </summary>
    [ComImport, Guid("275257A2-7C43-11D9-862D-0002B387F5BC"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface DocFunctions___v0
    {
        /// <summary>
        /// Like most members here, this returns a short straight from the server; nothing in these
        /// declarations interprets it, so callers must read it by the server's own conventions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030003)]
        short DocumentRecalculate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030004)]
        short DocumentClose();
        /// <summary>
        /// The document type name is passed in only, as a BSTR the marshaler builds from the string
        /// and releases after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030005)]
        short DocumentNew([In, MarshalAs(UnmanagedType.BStr)] string sDocType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030006)]
        short DocumentNewFromTemplate([In, MarshalAs(UnmanagedType.BStr)] string sTemplateDocumentName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030007)]
        short ExportToDTFFile([In, MarshalAs(UnmanagedType.BStr)] string sDocNo);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030008)]
        short SetActiveTab([In] short iTab);
        /// <summary>
        /// This pairs with the read-only GetActiveDocumentIndex property further down, which
        /// despite its name is read as a property rather than called.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030009)]
        short SetActiveDocumentIndex([In] short iDocumentIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000a)]
        short RefreshDisplay();
        /// <summary>
        /// vValue goes out as a VARIANT whose type follows the boxed value, so a boxed int becomes
        /// VT_I4 and a string VT_BSTR; bRefreshDisplay marshals as VARIANT_BOOL, so true arrives as
        /// -1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000b)]
        short SetDocumentHeaderValue([In, MarshalAs(UnmanagedType.BStr)] string sValueName, [In, MarshalAs(UnmanagedType.Struct)] object vValue, [In] bool bRefreshDisplay);
        /// <summary>
        /// This and the next two properties are get-only, so the server's values can be read but
        /// not assigned from managed code.
        /// </summary>
        [DispId(0x68030002)]
        short DocumentChanged { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030002)] get; }
        [DispId(0x68030001)]
        short DocumentOpenCount { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030001)] get; }
        /// <summary>
        /// SearchValue is a VARIANT, so the caller picks its type; passing 42 sends VT_I4 42, while
        /// passing (short)42 sends VT_I2, and the server sees the difference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000c)]
        short DocumentOpen([In, MarshalAs(UnmanagedType.BStr)] string sSearchField, [In, MarshalAs(UnmanagedType.Struct)] object SearchValue);
        /// <summary>
        /// The VARIANT result is unboxed by the marshaler into a CLR object, such as a string for
        /// VT_BSTR or a short for VT_I2, and VT_EMPTY comes back as null, so callers must check and
        /// cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000d)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetDocumentHeaderValue([In, MarshalAs(UnmanagedType.BStr)] string sValueName);
        [DispId(0x68030000)]
        short GetActiveDocumentIndex { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030000)] get; }
        /// <summary>
        /// Only the last of the eight parameters is optional; a C# caller that omits sPrinterName
        /// passes null for it, while every other argument must be supplied.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003000e)]
        short DocumentPrint([In, MarshalAs(UnmanagedType.BStr)] string sLayoutFileName, [In, MarshalAs(UnmanagedType.BStr)] string sCoverPageFileName, [In, MarshalAs(UnmanagedType.BStr)] string sCoverPageMessageText, [In] short iPrintMethod, [In, MarshalAs(UnmanagedType.BStr)] string sSpecSheetList, [In, MarshalAs(UnmanagedType.BStr)] string sLiteratureList, [In] bool bPromptBeforePrintingPDFFiles, [In, Optional, MarshalAs(UnmanagedType.BStr)] string sPrinterName);
        /// <summary>
        /// The BSTR the server returns is copied into a managed string and then freed by the
        /// marshaler.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DocumentInUseBy([In, MarshalAs(UnmanagedType.BStr)] string sDocNo);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030012)]
        short DocumentSave();
        /// <summary>
        /// The flag marshals as VARIANT_BOOL, like the other bool parameters in this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030014)]
        short DocumentSaveAsNextRevision([In] bool bDeletePreviousRevision);
    }

    /// <summary>
    /// Hidden interface over an object that builds line items: most properties are read-write
    /// settings, the three LastError properties are read-only, and ReturnLineItems is its only
    /// method.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), Guid("53E8EBFE-45C0-424C-8B95-D0DE3CF485F9")]
    public interface CRMOppLineItems___v0
    {
        /// <summary>
        /// Being a short, this and the other length and count settings hold at most 32767; larger
        /// values cannot be expressed from C#.
        /// </summary>
        [DispId(0x6803000e)]
        short ItemDescriptionMaxLength { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000e)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000e)] [param: In] set; }
        [DispId(0x6803000d)]
        short ItemPartNumberMaxLength { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000d)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000d)] [param: In] set; }
        [DispId(0x6803000c)]
        short MaxLineItems { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000c)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000c)] [param: In] set; }
        [DispId(0x6803000b)]
        bool IncludeCostInLineItems { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000b)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000b)] [param: In] set; }
        [DispId(0x6803000a)]
        bool ReturnSingleRollUpLineItemOnly { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000a)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000a)] [param: In] set; }
        /// <summary>
        /// Each of the six UserSpecifiedDefaultPartNumber properties moves a BSTR in both
        /// directions, converted to and from a managed string on every get and set.
        /// </summary>
        [DispId(0x68030009)]
        string UserSpecifiedDefaultPartNumberRollUp { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030009)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030009)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030008)]
        string UserSpecifiedDefaultPartNumberProduct { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030008)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030008)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030007)]
        string UserSpecifiedDefaultPartNumberBundle { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030007)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030007)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030006)]
        string UserSpecifiedDefaultPartNumberDiscount { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030006)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030006)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030005)]
        string UserSpecifiedDefaultPartNumberCharge { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030005)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030005)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x68030004)]
        string UserSpecifiedDefaultPartNumberFormula { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030004)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030004)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// The sheet selector is a plain short that the server reads back as given; nothing here
        /// checks its range.
        /// </summary>
        [DispId(0x68030003)]
        short ActiveSheet { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030003)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030003)] [param: In] set; }
        /// <summary>
        /// The three LastError properties have no setter, so only the server changes them.
        /// </summary>
        [DispId(0x68030002)]
        short LastErrorNum { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030002)] get; }
        [DispId(0x68030001)]
        string LastErrorMessage { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030001)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x68030000)]
        bool LastErrorWasCritical { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030000)] get; }
        /// <summary>
        /// The result is marshaled as an interface pointer and wrapped as a VBA Collection, which
        /// indexes from 1, not 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Collection ReturnLineItems();
        /// <summary>
        /// These three bool settings marshal as VARIANT_BOOL, so reading them returns true for any
        /// nonzero value the server stores.
        /// </summary>
        [DispId(0x68030014)]
        bool ItemPartNumberCanContainCRLF { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030014)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030014)] [param: In] set; }
        [DispId(0x68030013)]
        bool ItemDescriptionCanContainCRLF { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030013)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030013)] [param: In] set; }
        [DispId(0x68030012)]
        bool ForRollupUseProfitAmountInsteadOfSaleAmount { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030012)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030012)] [param: In] set; }
    }


    /// <summary>
    /// A ComImport class whose Guid is its CLSID, so constructing it creates the COM object through
    /// COM activation; ClassInterfaceType.None means no class interface is generated and callers
    /// reach it through the interfaces it lists.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("A612FAF0-1457-11D8-862D-0002B387F5BC")]
    public class ColumnsClass : _Columns, Columns, IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard COM enumerator id; the custom marshaler wraps the server's
        /// IEnumVARIANT as an IEnumerator so foreach can walk the columns, and the marshal type
        /// string must resolve to the CustomMarshalers assembly at run time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
