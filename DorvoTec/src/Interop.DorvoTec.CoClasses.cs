/*
 * Pairs DorvoTec's COM interfaces with creatable classes. For each interface here marked ComImport
 * and CoClass, C# code can write new Users(), new Columns() and so on, which creates the named
 * coclass and hands it back as that interface. None of these interfaces adds members of its own.
 * Each carries the GUID of the interface it extends wherever that interface is shown, so calls and
 * casts reach the same COM interface.
 */
namespace DorvoTec
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The application as its coclass exposes it: the members of Application___v0 (a superset of
    /// _Application's) and the events of __Application_Event.
    /// </summary>
    [ComImport, Guid("3BED0278-9E5C-4047-BD37-0B9F568E4558"), CoClass(typeof(ApplicationClass))]
    public interface Application : Application___v0, __Application_Event
    {
    }

    /// <summary>
    /// Without a CoClass attribute, DocFunctions can't be created with new; code has to get it from
    /// another DorvoTec object.
    /// </summary>
    [ComImport, Guid("275257A2-7C43-11D9-862D-0002B387F5BC")]
    public interface DocFunctions : DocFunctions___v0
    {
    }

    /// <summary>
    /// No member of ItemFunctions is known.
    /// </summary>
    public interface ItemFunctions
    {
    }

    [ComImport, Guid("2752579A-7C43-11D9-862D-0002B387F5BC"), CoClass(typeof(ColumnsClass))]
    public interface Columns : _Columns
    {
    }

    [ComImport, Guid("2752579C-7C43-11D9-862D-0002B387F5BC"), CoClass(typeof(FieldsClass))]
    public interface Fields : _Fields
    {
    }

    [ComImport, Guid("24BA063E-C8EC-4336-9C1E-512BBA0A778E"), CoClass(typeof(CRMOppLineItemsClass))]
    public interface CRMOppLineItems : _CRMOppLineItems
    {
    }

    [ComImport, Guid("275257A0-7C43-11D9-862D-0002B387F5BC"), CoClass(typeof(ProductDatabasesClass))]
    public interface ProductDatabases : _ProductDatabases
    {
    }

    [ComImport, Guid("FD569D6A-8645-4B05-92FD-A5C79F80E57C"), CoClass(typeof(ProductDatabaseClass))]
    public interface ProductDatabase : _ProductDatabase
    {
    }

    [ComImport, Guid("275257A8-7C43-11D9-862D-0002B387F5BC"), CoClass(typeof(UsersClass))]
    public interface Users : _Users
    {
    }

    [ComImport, Guid("0AC1E278-8AE8-4318-8BA2-6773A82141D4"), CoClass(typeof(LISelectionClass))]
    public interface LISelection : _LISelection
    {
    }

    [ComImport, Guid("F8402807-95C3-4867-9E92-55599E22A373"), CoClass(typeof(MLIBufferClass))]
    public interface MLIBuffer : _MLIBuffer
    {
    }

    [ComImport, Guid("57624B5A-261A-47E6-9281-DEE76D6F9191"), CoClass(typeof(ProcedureHooksClass))]
    public interface ProcedureHooks : _ProcedureHooks
    {
    }
}
