// Stand-in for Interop.AXDBLib, the interop library of the CAD host's object-database COM types.
// Its COM server is the CAD host. It holds only the types that Interop.AecXBase names, with only
// the members that it calls or implements; the GUIDs are the stand-in's own.
using System.Runtime.InteropServices;

namespace AXDBLib
{
    public enum AcExtendOption
    {
    }

    [ComImport, Guid("789EF095-8AE8-497D-B5CD-F79C41E5AB2E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAcadObject
    {
    }

    [ComImport, Guid("789EF095-8AE8-497D-B5CD-F79C41E5AB2E")]
    public interface AcadObject : IAcadObject
    {
    }

    /// <summary>
    /// The events a host object raises; Modified tells that the object changed.
    /// </summary>
    [ComImport, Guid("9626E0DB-F8B8-4BBD-AAA3-8F229A47850E"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IAcadObjectEvents
    {
        [DispId(1)]
        void Modified([In, MarshalAs(UnmanagedType.Interface)] AcadObject pObject);
    }

    [ComImport, Guid("CB5B8841-26F2-4550-A580-19DBCEA693FD")]
    public interface AcadDictionary : IAcadObject
    {
    }

    [ComImport, Guid("BC0B6623-1A0A-47BE-93B8-44B381B1ACED"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAcadDatabase
    {
    }

    [ComImport, Guid("BC0B6623-1A0A-47BE-93B8-44B381B1ACED")]
    public interface AcadDatabase : IAcadDatabase
    {
    }

    [ComImport, Guid("1FDFAC10-F28D-4F01-AAE5-F0F839183211"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IAcadDatabasePreferences
    {
    }

    [ComImport, Guid("B453712A-D8C6-49DB-B301-8321374B7EAB")]
    public interface AcadBlock : IAcadObject
    {
    }

    [ComImport, Guid("4DAC8849-734D-4EF4-9234-5D010DD4B4EF")]
    public interface AcadLayer : IAcadObject
    {
    }

    [ComImport, Guid("92D989D4-E97D-40EA-B122-B3D54772C829")]
    public interface AcadPolyline : IAcadObject
    {
    }
}
