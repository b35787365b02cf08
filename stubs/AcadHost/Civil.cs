// Stand-in for the civil extension's Autodesk.Civil.ApplicationServices and Settings namespaces:
// the active drawing's object layer settings. Only the members the parts call.
using System.Collections.Generic;
using Autodesk.Civil.Settings;

namespace Autodesk.Civil.ApplicationServices
{
    public static class CivilApplication
    {
        public static CivilDocument ActiveDocument
        {
            get { return AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.CivilDocument; }
        }
    }

    public class CivilDocument
    {
        private readonly SettingsRoot settings = new SettingsRoot();

        public SettingsRoot Settings { get { return settings; } }
    }
}

namespace Autodesk.Civil.Settings
{
    public enum SettingsObjectLayerType
    {
        Alignment,
        AlignmentLabeling,
        Featureline,
        GeneralNoteLabel,
    }

    public class SettingsRoot
    {
        private readonly SettingsDrawing drawingSettings = new SettingsDrawing();

        public SettingsDrawing DrawingSettings { get { return drawingSettings; } }
    }

    public class SettingsDrawing
    {
        private readonly SettingsDrawingObjectLayers objectLayerSettings = new SettingsDrawingObjectLayers();

        public SettingsDrawingObjectLayers ObjectLayerSettings { get { return objectLayerSettings; } }
    }

    /// <summary>
    /// The layer each kind of object is created on; each starts on layer "0".
    /// </summary>
    public class SettingsDrawingObjectLayers
    {
        private readonly Dictionary<SettingsObjectLayerType, SettingsObjectLayer> settings = new Dictionary<SettingsObjectLayerType, SettingsObjectLayer>();

        /// <summary>
        /// Settings are made on first request with layer "0" and kept only in this object, unlike
        /// Civil 3D, where each object type's layer comes from the drawing's settings.
        /// </summary>
        public SettingsObjectLayer GetObjectLayerSetting(SettingsObjectLayerType settingsType)
        {
            SettingsObjectLayer setting;
            if (!settings.TryGetValue(settingsType, out setting))
                settings[settingsType] = setting = new SettingsObjectLayer { LayerName = "0" };
            return setting;
        }
    }

    public class SettingsObjectLayer
    {
        public string LayerName { get; set; }
    }
}
