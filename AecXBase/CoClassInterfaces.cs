/*
 * Declares the managed interface that stands for each COM class in the library. Every one is an
 * empty ComImport interface deriving from its IX interface, so calls made through it resolve to
 * IX's members. Its CoClass attribute lets C# write new X() and get an XClass instance cast to X.
 * The wrapper classes shown list both IX and X, so a reference of either type works with the same
 * object, and a cast between them asks the COM object for the interface GUID.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;

    // The coclass interfaces: each X stands for its coclass XClass, with the GUID of its default
    // interface IX.

    [ComImport, Guid("E8BFE395-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(Aec2dSectionClass))]
    public interface Aec2dSection : IAec2dSection
    {
    }

    /// <summary>
    /// GetAnchor on AecMassElementClass returns this type and AttachAnchor takes it, so an anchor
    /// read from one mass element can be handed straight to another.
    /// </summary>
    [ComImport, Guid("E8BFE383-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorClass))]
    public interface AecAnchor : IAecAnchor
    {
    }

    /// <summary>
    /// Derives from IAecAnchorEntToCurve, not from AecAnchor, so passing one to AttachAnchor needs
    /// an explicit cast, which becomes a QueryInterface on the COM object.
    /// </summary>
    [ComImport, Guid("E8BFE387-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorEntToCurveClass))]
    public interface AecAnchorEntToCurve : IAecAnchorEntToCurve
    {
    }

    /// <summary>
    /// The same holds for each anchor type from here to AecAnchorToRef: none is declared as an
    /// AecAnchor.
    /// </summary>
    [ComImport, Guid("E8BFE39B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorEntToEntClass))]
    public interface AecAnchorEntToEnt : IAecAnchorEntToEnt
    {
    }

    [ComImport, Guid("E8BFE389-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorEntToGridAssemblyClass))]
    public interface AecAnchorEntToGridAssembly : IAecAnchorEntToGridAssembly
    {
    }

    [ComImport, Guid("E8BFE38F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorEntToLayoutCellClass))]
    public interface AecAnchorEntToLayoutCell : IAecAnchorEntToLayoutCell
    {
    }

    [ComImport, Guid("E8BFE38B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorEntToLayoutNodeClass))]
    public interface AecAnchorEntToLayoutNode : IAecAnchorEntToLayoutNode
    {
    }

    [ComImport, Guid("E8BFE391-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorEntToLayoutVolumeClass))]
    public interface AecAnchorEntToLayoutVolume : IAecAnchorEntToLayoutVolume
    {
    }

    [ComImport, Guid("E8BFE38D-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorLeadEntToNodeClass))]
    public interface AecAnchorLeadEntToNode : IAecAnchorLeadEntToNode
    {
    }

    [ComImport, Guid("E8BFE385-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecAnchorToRefClass))]
    public interface AecAnchorToRef : IAecAnchorToRef
    {
    }

    /// <summary>
    /// As with every entry here, new AecBaseDatabase() compiles to creating an AecBaseDatabaseClass
    /// and casting it to this interface. Creation fails at run time if that class is not
    /// registered.
    /// </summary>
    [ComImport, Guid("E8BFE32D-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecBaseDatabaseClass))]
    public interface AecBaseDatabase : IAecBaseDatabase
    {
    }

    [ComImport, Guid("E8BFE36B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecBaseDatabasePreferencesClass))]
    public interface AecBaseDatabasePreferences : IAecBaseDatabasePreferences
    {
    }

    /// <summary>
    /// AecBlockRef, AecMVBlockRef and AecMaskBlockRef have no inheritance between them in these
    /// declarations.
    /// </summary>
    [ComImport, Guid("E8BFE307-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecBlockRefClass))]
    public interface AecBlockRef : IAecBlockRef
    {
    }

    /// <summary>
    /// AecCellLayoutTool and AecVolumeLayoutTool are not declared as AecLayoutTool, so code holding
    /// one needs a cast to use it as the general tool type.
    /// </summary>
    [ComImport, Guid("E8BFE319-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecCellLayoutToolClass))]
    public interface AecCellLayoutTool : IAecCellLayoutTool
    {
    }

    [ComImport, Guid("E8BFE321-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecClipVolClass))]
    public interface AecClipVol : IAecClipVol
    {
    }

    [ComImport, Guid("E8BFE323-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecClipVolResClass))]
    public interface AecClipVolRes : IAecClipVolRes
    {
    }

    /// <summary>
    /// AecDatabase is unrelated to AecBaseDatabase in these declarations, so a reference to one is
    /// not typed as the other without a cast.
    /// </summary>
    [ComImport, Guid("E8BFE333-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDatabaseClass))]
    public interface AecDatabase : IAecDatabase
    {
    }

    /// <summary>
    /// AecBaseDatabasePreferences and AecDatabasePreferences are separate types, matching the split
    /// between the two database interfaces.
    /// </summary>
    [ComImport, Guid("E8BFE369-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDatabasePreferencesClass))]
    public interface AecDatabasePreferences : IAecDatabasePreferences
    {
    }

    [ComImport, Guid("E8BFE325-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDictRecordClass))]
    public interface AecDictRecord : IAecDictRecord
    {
    }

    /// <summary>
    /// Not the AcadDictionary returned by GetExtensionDictionary in the wrapper classes. That one
    /// comes from AXDBLib, and the two are not interchangeable without a cast.
    /// </summary>
    [ComImport, Guid("E8BFE32B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDictionaryClass))]
    public interface AecDictionary : IAecDictionary
    {
    }

    [ComImport, Guid("E8BFE3AF-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayComponentsClass))]
    public interface AecDisplayComponents : IAecDisplayComponents
    {
    }

    /// <summary>
    /// Singular and plural pairs such as AecDisplayConfiguration and AecDisplayConfigurations are
    /// separate interfaces with separate classes; neither derives from the other.
    /// </summary>
    [ComImport, Guid("E8BFE3A1-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayConfigurationClass))]
    public interface AecDisplayConfiguration : IAecDisplayConfiguration
    {
    }

    [ComImport, Guid("E8BFE3A3-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayConfigurationsClass))]
    public interface AecDisplayConfigurations : IAecDisplayConfigurations
    {
    }

    [ComImport, Guid("E8BFE3AD-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayPropertiesClass))]
    public interface AecDisplayProperties : IAecDisplayProperties
    {
    }

    [ComImport, Guid("E8BFE3B7-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayPropertiesMaterialClass))]
    public interface AecDisplayPropertiesMaterial : IAecDisplayPropertiesMaterial
    {
    }

    [ComImport, Guid("E8BFE3A9-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayRepresentationClass))]
    public interface AecDisplayRepresentation : IAecDisplayRepresentation
    {
    }

    [ComImport, Guid("E8BFE3AB-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayRepresentationsClass))]
    public interface AecDisplayRepresentations : IAecDisplayRepresentations
    {
    }

    [ComImport, Guid("E8BFE3A5-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplaySetClass))]
    public interface AecDisplaySet : IAecDisplaySet
    {
    }

    [ComImport, Guid("E8BFE3A7-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplaySetsClass))]
    public interface AecDisplaySets : IAecDisplaySets
    {
    }

    /// <summary>
    /// AecDisplayTheme, AecDisplayThemeStyle and AecDisplayThemeStyles likewise each map to their
    /// own class.
    /// </summary>
    [ComImport, Guid("E8BFE3C7-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayThemeClass))]
    public interface AecDisplayTheme : IAecDisplayTheme
    {
    }

    [ComImport, Guid("E8BFE3C5-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayThemeStyleClass))]
    public interface AecDisplayThemeStyle : IAecDisplayThemeStyle
    {
    }

    [ComImport, Guid("E8BFE3C9-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecDisplayThemeStylesClass))]
    public interface AecDisplayThemeStyles : IAecDisplayThemeStyles
    {
    }

    [ComImport, Guid("E8BFE393-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecEditInPlaceProfileClass))]
    public interface AecEditInPlaceProfile : IAecEditInPlaceProfile
    {
    }

    [ComImport, Guid("E8BFE30D-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecEntRefClass))]
    public interface AecEntRef : IAecEntRef
    {
    }

    /// <summary>
    /// AecMassElementClass does not list AecEntity among its interfaces, so getting this type from
    /// a mass element takes a cast that the COM object answers or refuses.
    /// </summary>
    [ComImport, Guid("E8BFE303-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecEntityClass))]
    public interface AecEntity : IAecEntity
    {
    }

    [ComImport, Guid("E8BFE305-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecGeoClass))]
    public interface AecGeo : IAecGeo
    {
    }

    [ComImport, Guid("E8BFE381-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecGridAssemblyClass))]
    public interface AecGridAssembly : IAecGridAssembly
    {
    }

    [ComImport, Guid("E8BFE377-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayerKeyStyleClass))]
    public interface AecLayerKeyStyle : IAecLayerKeyStyle
    {
    }

    [ComImport, Guid("E8BFE379-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayerKeyStylesClass))]
    public interface AecLayerKeyStyles : IAecLayerKeyStyles
    {
    }

    /// <summary>
    /// Entries are ordered by name, not by GUID: AecLayerKeys (E8BFE375) is listed after
    /// AecLayerKeyStyle (E8BFE377) and AecLayerKeyStyles (E8BFE379).
    /// </summary>
    [ComImport, Guid("E8BFE375-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayerKeysClass))]
    public interface AecLayerKeys : IAecLayerKeys
    {
    }

    [ComImport, Guid("E8BFE371-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayerOverrideSettingsClass))]
    public interface AecLayerOverrideSettings : IAecLayerOverrideSettings
    {
    }

    [ComImport, Guid("E8BFE317-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutCurveClass))]
    public interface AecLayoutCurve : IAecLayoutCurve
    {
    }

    [ComImport, Guid("E8BFE34B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutCurveNodesClass))]
    public interface AecLayoutCurveNodes : IAecLayoutCurveNodes
    {
    }

    /// <summary>
    /// AecLayoutGrid2D and AecLayoutGrid3D are unrelated types here, as are the node collections
    /// declared for each.
    /// </summary>
    [ComImport, Guid("E8BFE31B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid2DClass))]
    public interface AecLayoutGrid2D : IAecLayoutGrid2D
    {
    }

    [ComImport, Guid("E8BFE34F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid2DNodesClass))]
    public interface AecLayoutGrid2DNodes : IAecLayoutGrid2DNodes
    {
    }

    [ComImport, Guid("E8BFE353-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid2DXNodesClass))]
    public interface AecLayoutGrid2DXNodes : IAecLayoutGrid2DXNodes
    {
    }

    [ComImport, Guid("E8BFE357-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid2DYNodesClass))]
    public interface AecLayoutGrid2DYNodes : IAecLayoutGrid2DYNodes
    {
    }

    [ComImport, Guid("E8BFE31F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid3DClass))]
    public interface AecLayoutGrid3D : IAecLayoutGrid3D
    {
    }

    [ComImport, Guid("E8BFE35B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid3DNodesClass))]
    public interface AecLayoutGrid3DNodes : IAecLayoutGrid3DNodes
    {
    }

    [ComImport, Guid("E8BFE35F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid3DXNodesClass))]
    public interface AecLayoutGrid3DXNodes : IAecLayoutGrid3DXNodes
    {
    }

    [ComImport, Guid("E8BFE363-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid3DYNodesClass))]
    public interface AecLayoutGrid3DYNodes : IAecLayoutGrid3DYNodes
    {
    }

    [ComImport, Guid("E8BFE367-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutGrid3DZNodesClass))]
    public interface AecLayoutGrid3DZNodes : IAecLayoutGrid3DZNodes
    {
    }

    [ComImport, Guid("E8BFE347-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutNodesClass))]
    public interface AecLayoutNodes : IAecLayoutNodes
    {
    }

    [ComImport, Guid("E8BFE313-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecLayoutToolClass))]
    public interface AecLayoutTool : IAecLayoutTool
    {
    }

    /// <summary>
    /// Names starting AecMV sort before AecMask because ordinal order puts uppercase V ahead of
    /// lowercase a.
    /// </summary>
    [ComImport, Guid("E8BFE3B9-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMVBlockDisplayRepDefsClass))]
    public interface AecMVBlockDisplayRepDefs : IAecMVBlockDisplayRepDefs
    {
    }

    [ComImport, Guid("E8BFE30B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMVBlockRefClass))]
    public interface AecMVBlockRef : IAecMVBlockRef
    {
    }

    [ComImport, Guid("E8BFE32F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMVBlockStyleClass))]
    public interface AecMVBlockStyle : IAecMVBlockStyle
    {
    }

    [ComImport, Guid("E8BFE331-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMVBlockStylesClass))]
    public interface AecMVBlockStyles : IAecMVBlockStyles
    {
    }

    [ComImport, Guid("E8BFE309-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMaskBlockRefClass))]
    public interface AecMaskBlockRef : IAecMaskBlockRef
    {
    }

    /// <summary>
    /// Item and Add on AecMaskBlockStylesClass return this type. Its class, AecMaskBlockStyleClass,
    /// has GUID E8BFE328, one above this interface's.
    /// </summary>
    [ComImport, Guid("E8BFE327-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMaskBlockStyleClass))]
    public interface AecMaskBlockStyle : IAecMaskBlockStyle
    {
    }

    /// <summary>
    /// AecMaskBlockStylesClass behind it has GUID E8BFE32A, again one above, and carries
    /// DefaultMember("Item").
    /// </summary>
    [ComImport, Guid("E8BFE329-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMaskBlockStylesClass))]
    public interface AecMaskBlockStyles : IAecMaskBlockStyles
    {
    }

    /// <summary>
    /// new AecMassElement() yields an AecMassElementClass, GUID E8BFE310. A cast from the object
    /// result of Copy or Mirror to this type is a QueryInterface for this GUID.
    /// </summary>
    [ComImport, Guid("E8BFE30F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMassElementClass))]
    public interface AecMassElement : IAecMassElement
    {
    }

    /// <summary>
    /// Returned by Item and Add on AecMassElementStylesClass; its class GUID is E8BFE398.
    /// </summary>
    [ComImport, Guid("E8BFE397-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMassElementStyleClass))]
    public interface AecMassElementStyle : IAecMassElementStyle
    {
    }

    /// <summary>
    /// Its class, AecMassElementStylesClass, has GUID E8BFE39A and holds the name-based collection
    /// calls.
    /// </summary>
    [ComImport, Guid("E8BFE399-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMassElementStylesClass))]
    public interface AecMassElementStyles : IAecMassElementStyles
    {
    }

    [ComImport, Guid("E8BFE311-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMassGroupClass))]
    public interface AecMassGroup : IAecMassGroup
    {
    }

    /// <summary>
    /// AecMassGroup and AecMassGroups follow the same singular and plural split as the style types,
    /// each with its own class.
    /// </summary>
    [ComImport, Guid("E8BFE335-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMassGroupsClass))]
    public interface AecMassGroups : IAecMassGroups
    {
    }

    /// <summary>
    /// AecMaterialDef's GUID, E8BFE3C3, sits above AecMaterialDefs' E8BFE3C1. This is the reverse
    /// of the singular-before-plural order in the style pairs, so GUID order cannot be used to tell
    /// one from the other.
    /// </summary>
    [ComImport, Guid("E8BFE3C3-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMaterialDefClass))]
    public interface AecMaterialDef : IAecMaterialDef
    {
    }

    [ComImport, Guid("E8BFE3C1-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecMaterialDefsClass))]
    public interface AecMaterialDefs : IAecMaterialDefs
    {
    }

    /// <summary>
    /// Like AecEntity, AecObject is not listed by the wrapper classes shown, so reaching it from
    /// one of them takes a cast.
    /// </summary>
    [ComImport, Guid("E8BFE301-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecObjectClass))]
    public interface AecObject : IAecObject
    {
    }

    [ComImport, Guid("E8BFE37D-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecPolygonClass))]
    public interface AecPolygon : IAecPolygon
    {
    }

    [ComImport, Guid("E8BFE37B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecPolygonStyleClass))]
    public interface AecPolygonStyle : IAecPolygonStyle
    {
    }

    [ComImport, Guid("E8BFE37F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecPolygonStylesClass))]
    public interface AecPolygonStyles : IAecPolygonStyles
    {
    }

    /// <summary>
    /// AecProfile, AecProfileStyle and AecProfileStyles each map to their own class; no base type
    /// ties them together here.
    /// </summary>
    [ComImport, Guid("E8BFE343-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecProfileClass))]
    public interface AecProfile : IAecProfile
    {
    }

    [ComImport, Guid("E8BFE33B-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecProfileStyleClass))]
    public interface AecProfileStyle : IAecProfileStyle
    {
    }

    [ComImport, Guid("E8BFE33D-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecProfileStylesClass))]
    public interface AecProfileStyles : IAecProfileStyles
    {
    }

    [ComImport, Guid("E8BFE33F-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecRingClass))]
    public interface AecRing : IAecRing
    {
    }

    [ComImport, Guid("E8BFE341-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecRingsClass))]
    public interface AecRings : IAecRings
    {
    }

    [ComImport, Guid("E8BFE315-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecSliceClass))]
    public interface AecSlice : IAecSlice
    {
    }

    /// <summary>
    /// AecViewBlockDefs and AecViewBlocks are separate types, each naming its own class.
    /// </summary>
    [ComImport, Guid("E8BFE3BD-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecViewBlockDefsClass))]
    public interface AecViewBlockDefs : IAecViewBlockDefs
    {
    }

    [ComImport, Guid("E8BFE339-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecViewBlocksClass))]
    public interface AecViewBlocks : IAecViewBlocks
    {
    }

    /// <summary>
    /// A new coclass needs an entry shaped like these: an empty body, the IX base, the interface
    /// GUID and a CoClass naming XClass. Without one, new X() does not compile.
    /// </summary>
    [ComImport, Guid("E8BFE31D-BF69-431B-9153-1FF0DEF8F613"), CoClass(typeof(AecVolumeLayoutToolClass))]
    public interface AecVolumeLayoutTool : IAecVolumeLayoutTool
    {
    }
}
