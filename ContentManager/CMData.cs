namespace ContentManager
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.IO;
    using System.Linq;
    using System.Reflection;
    using System.Xml;
    using Autodesk.AutoCAD.ApplicationServices;
    using Autodesk.AutoCAD.DatabaseServices;
    using Autodesk.AutoCAD.EditorInput;
    using Autodesk.AutoCAD.Geometry;
    using Autodesk.AutoCAD.Runtime;
    using Autodesk.AutoCAD.Windows.Data;
    using Autodesk.Civil.ApplicationServices;
    using Autodesk.Civil.Settings;
    using Autodesk.AutoCAD.ApplicationServices.Core;

    /// <summary>
    /// Reads the tool library XML that sits beside the add-in DLL and applies one chosen tool to
    /// the active drawing. The document, editor and database fields are captured when the instance
    /// is built and refreshed in LaunchItem, because the active drawing may have changed since
    /// then.
    /// </summary>
    public class CMData
    {
        //Full Path to the Local XML Library File
        private string ContentLibraryPath;

        //Folder Holding the DLL
        private string directoryName;

        //Variable to Store the Local XML Library File
        private string ContentLibraryXML = "ContentManager.xml";

        //Access to AutoCAD Database and Civil3D Database
        private CivilDocument CivilDoc = CivilApplication.ActiveDocument;

        //Document Spaces
        private Document AcadDoc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;

        //Editor
        private Editor ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;

        //Database
        private Database db = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database;

        //Return a DataTable of All ContentTools
        public DataTable GetTable()
        {
            //Define Variable for Storage
            string ItemName = null;
            // These locals are declared outside the node loop and cleared for each ContentItem, so
            // an attribute that is missing on one ContentItem is left empty.
            string ItemDescription = null;
            string DocuType = null;
            string DocuArea = null;
            string LayerName = null;
            string LinetypeName = null; 
            string LinetypeScale = null;
            string BlockOrHatchName = null;
            string BlockOrHatchScale = null;
            string TextStyleName = null;
            string C3DObjectStyle = null;
            string C3DLabelStyle = null;
            string C3DObjectLayer = null;
            string C3DObjectLabelLayer = null;
            string ItemFunction = null;

            //Create a Table that can Store the Items
            DataTable dt = new DataTable();

            // Any failure here, such as a missing file or malformed XML, returns the table with
            // whatever rows were added before the failure, after an alert. Callers therefore
            // always get a table with these columns.
            try
            {
                //Add Columns to DataTable
                dt.Columns.Add("DocumentType", typeof(string));
                dt.Columns.Add("DocumentArea", typeof(string));
                dt.Columns.Add("ItemName", typeof(string));
                dt.Columns.Add("ItemDescription", typeof(string));
                dt.Columns.Add("LayerName", typeof(string));
                dt.Columns.Add("LinetypeName", typeof(string));
                dt.Columns.Add("LinetypeScale", typeof(string));
                dt.Columns.Add("BlockOrHatchName", typeof(string));
                dt.Columns.Add("BlockOrHatchScale", typeof(string));
                dt.Columns.Add("TextStyleName", typeof(string));
                dt.Columns.Add("C3DObjectStyle", typeof(string));
                dt.Columns.Add("C3DLabelStyle", typeof(string));
                dt.Columns.Add("C3DObjectLayer", typeof(string));
                dt.Columns.Add("C3DLabelLayer", typeof(string));
                dt.Columns.Add("ItemFunction", typeof(string));

                //Find the Location of DLL and Create Path String to XML Library
                directoryName = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
                // The library is always looked up in the add-in's own folder, never in the
                // drawing's folder or the working directory.
                ContentLibraryPath = directoryName + "\\" + ContentLibraryXML;

                //Read the XML Library
                XmlDocument xmlDoc = new XmlDocument();

                // XmlDocument.Load throws if the file is missing or is not well-formed XML, and
                // the catch below handles both cases.
                xmlDoc.Load(ContentLibraryPath);

                // GetElementsByTagName searches the whole document, so ContentItem elements are
                // collected at any depth.
                XmlNodeList xmlNodeList = xmlDoc.GetElementsByTagName("ContentItem");
                foreach (XmlNode node in xmlNodeList)
                {
                    // GetElementsByTagName returns only elements with this name, so this check
                    // always passes.
                    if (node.Name == "ContentItem") //Just Check the Content Items and Don't Read the Block Library Section
                    {
                        //Clear the Values Read for the Previous Item
                        ItemName = ItemDescription = DocuType = DocuArea = LayerName = LinetypeName = LinetypeScale = BlockOrHatchName = BlockOrHatchScale
                            = TextStyleName = C3DObjectStyle = C3DLabelStyle = C3DObjectLayer = C3DObjectLabelLayer = ItemFunction = null;

                        //Read Each Element of the Attribute and Store It In Local Variable
                        foreach (XmlAttribute xmlAttribute in node.Attributes)
                        {
                            if (xmlAttribute.Name == "ItemName")
                            {
                                ItemName = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "ItemDescription")
                            {
                                ItemDescription = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "DocumentType")
                            {
                                DocuType = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "DocumentArea")
                            {
                                DocuArea = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "ItemFunction")
                            {
                                ItemFunction = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "LayerName")
                            {
                                LayerName = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "LinetypeName")
                            {
                                LinetypeName = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "LinetypeScale")
                            {
                                LinetypeScale = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "BlockOrHatchName")
                            {
                                BlockOrHatchName = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "BlockOrHatchScale")
                            {
                                BlockOrHatchScale = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "TextStyleName")
                            {
                                TextStyleName = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "C3DObjectStyle")
                            {
                                C3DObjectStyle = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "C3DLabelStyle")
                            {
                                C3DLabelStyle = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "C3DObjectLayer")
                            {
                                C3DObjectLayer = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "C3DLabelLayer")
                            {
                                C3DObjectLabelLayer = xmlAttribute.Value;
                            }
                        }

                        //Take Each Element in Column Order With the ItemFunction at the End
                        string[] values = { DocuType, DocuArea, ItemName, ItemDescription, LayerName, LinetypeName, LinetypeScale, BlockOrHatchName, BlockOrHatchScale,
                            TextStyleName, C3DObjectStyle, C3DLabelStyle, C3DObjectLayer, C3DObjectLabelLayer, ItemFunction };

                        //Add the Unique Item to the DataTable
                        DataRow dr = dt.NewRow();

                        // Each value keeps its own column, commas included, and a missing
                        // attribute is stored as an empty string. The loop stops at whichever is
                        // shorter, the values or the columns.
                        for (int i = 0; i < values.Length && i < dt.Columns.Count; i++)
                        {
                            dr[i] = values[i] ?? "";
                        }
                        dt.Rows.Add(dr);
                    }
                }

                return dt;
            }
            catch (System.Exception)
            {
                // The alert is shown for any exception, not only for a missing file.
                string message = "An Error has Occurd: \nMake Sure That The 'ContenrManager.xml' File is Stored Next to the 'ConentManager.dll'.";

                Autodesk.AutoCAD.ApplicationServices.Core.Application.ShowAlertDialog(message);

                return dt;
            }
        }

        //Return a DataTable of Blocks That Are Pulled from a Recursive XML File
        public DataTable GetExternalBlockLibraries()
        {
            //Create a Table that can Store the Items
            DataTable dt = new DataTable();

            // This method reads the same XML as GetTable, but only the BlockLibrary elements. Each
            // row is one drawing that FindOrAddBlock searches for blocks.
            try
            {
                //Define Variable for Storage
                string DWGPath = null;
                string DWGName = null;

                //Add Columns to DataTable
                dt.Columns.Add("DWGPath", typeof(string));
                dt.Columns.Add("DWGName", typeof(string));

                //Find the Location of DLL and Create Path String to XML Library
                directoryName = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
                ContentLibraryPath = directoryName + "\\" + ContentLibraryXML;

                //Read the XML Library
                XmlDocument xmlDoc = new XmlDocument();

                xmlDoc.Load(ContentLibraryPath);

                // Like the ContentItem pass, this matches BlockLibrary elements at any depth.
                // DWGPath and DWGName are also cleared for each element, so a missing attribute is
                // left empty.
                XmlNodeList xmlNodeList = xmlDoc.GetElementsByTagName("BlockLibrary");
                foreach (XmlNode node in xmlNodeList)
                {
                    if (node.Name == "BlockLibrary") //Just Check the Block Library Items
                    {
                        //Clear the Values Read for the Previous Library
                        DWGPath = DWGName = null;

                        //Read Each Element of the Attribute and Store It In Local Variable
                        foreach (XmlAttribute xmlAttribute in node.Attributes)
                        {
                            if (xmlAttribute.Name == "DWGPath")
                            {
                                DWGPath = xmlAttribute.Value;
                            }
                            if (xmlAttribute.Name == "DWGName")
                            {
                                DWGName = xmlAttribute.Value;
                            }

                        }

                        //Take Each Element in Column Order
                        string[] values = { DWGPath, DWGName };

                        //Add the Unique Item to the DataTable
                        DataRow dr = dt.NewRow();

                        // The path and the name keep their own columns, so a comma inside a path
                        // stays in the path.
                        for (int i = 0; i < values.Length && i < dt.Columns.Count; i++)
                        {
                            dr[i] = values[i] ?? "";
                        }
                        dt.Rows.Add(dr);
                    }
                }
            }
            catch (System.Exception)
            {
                string message = "An Error has Occurd: \nMake Sure That The 'ContenrManager.xml' File is Stored Next to the 'ConentManager.dll'.";
                Autodesk.AutoCAD.ApplicationServices.Core.Application.ShowAlertDialog(message);
            }

            // On an error the table keeps the rows read so far, possibly none. FindOrAddBlock then
            // treats an empty table as having no libraries to search.
            return dt;

        }

        //Return a DataTable of Document Types without Item Settings
        public DataTable GetDocumentTypes(DataTable dtMaster)
        {
            // ToTable(true, ...) keeps distinct values only, so each document type appears once.
            // The order is that of first appearance in the library.
            DataTable dtDocuments = dtMaster.DefaultView.ToTable(true, "DocumentType");

            return dtDocuments;

        }

        //Return a DataTable of Document Areas for the Chosen Document Type
        public DataTable GetDocumentAreas(DataTable dtMaster, string DocumentType)
        {
            // Clone copies the schema only, with no rows, so that ImportRow below has matching
            // columns.
            DataTable dtDocumentArea = dtMaster.Clone();

            // Values are escaped so that a name containing an apostrophe, for example O'Brien,
            // becomes O''Brien and does not end the filter literal early.
            var SelectedRows = dtMaster.Select("DocumentType='" + EscapeFilterValue(DocumentType) + "'");
            foreach (DataRow dr in SelectedRows)
            {
                dtDocumentArea.ImportRow(dr);
            }

            // Only the distinct areas of the selected type are returned. Two types that share an
            // area name each get their own row, in their own call.
            DataTable dtDocuments = dtDocumentArea.DefaultView.ToTable(true, "DocumentArea");

            return dtDocuments;

        }

        //Return a DataTable of Item Descriptions for the Chosen Document Type and Document Area
        public DataTable GetItemDescriptions(DataTable dtMaster, string DocumentType, string DocumentArea)
        {
            DataTable dtDocuments = dtMaster.Clone();

            // Rows are filtered on both type and area. The whole row is kept so the caller can
            // list the item descriptions.
            var SelectedRows = dtMaster.Select("DocumentType='" + EscapeFilterValue(DocumentType) + "' AND DocumentArea = '" + EscapeFilterValue(DocumentArea) + "'");
            foreach (DataRow dr in SelectedRows)
            {
                dtDocuments.ImportRow(dr);
            }

            return dtDocuments;

        }

        //Return a DataTable with the Item for the Chosen Document Type and Document Area
        public DataTable GetItem(DataTable dtMaster, string DocumentType, string DocumentArea, string ItemDescription)
        {
            DataTable dtItem = dtMaster.Clone();

            // When several items share the same type, area and description, all of them are
            // returned, and LaunchItem runs each one in turn.
            var SelectedRows = dtMaster.Select("DocumentType='" + EscapeFilterValue(DocumentType) + "' AND DocumentArea = '" + EscapeFilterValue(DocumentArea) + "' AND ItemDescription = '" + EscapeFilterValue(ItemDescription) + "'");
            foreach (DataRow dr in SelectedRows)
            {
                dtItem.ImportRow(dr);
            }

            return dtItem;

        }

        //Double Any Single Quotes So the Value Can Be Used In a Row Filter
        private static string EscapeFilterValue(string Value)
        {
            // Null passes through as null. Joined into the filter it becomes an empty literal, so
            // it matches only empty-string values, never DBNull.
            return Value == null ? null : Value.Replace("'", "''");
        }

        //Launch a Command
        public void LaunchItem(DataTable dtItem)
        {
            //Refresh the References to the Active Drawing
            CivilDoc = CivilApplication.ActiveDocument;
            // The references are re-read here because the instance may have been created while a
            // different drawing was active.
            AcadDoc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument;
            ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor;
            db = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database;

            // Field<string> returns null for DBNull cells, so a column that was never filled
            // reaches the set-up helpers as null.
            var Items = from myItem in dtItem.AsEnumerable()
                        select new
                        {
                            DocumentType = myItem.Field<string>("DocumentType"),
                            DocumentArea = myItem.Field<string>("DocumentArea"),
                            ItemName = myItem.Field<string>("ItemName"),
                            ItemDescription = myItem.Field<string>("ItemDescription"),
                            LayerName = myItem.Field<string>("LayerName"),
                            LinetypeName = myItem.Field<string>("LinetypeName"),
                            LinetypeScale = myItem.Field<string>("LinetypeScale"),
                            BlockOrHatchName = myItem.Field<string>("BlockOrHatchName"),
                            BlockOrHatchScale = myItem.Field<string>("BlockOrHatchScale"),
                            TextStyleName = myItem.Field<string>("TextStyleName"),
                            C3DObjectStyle = myItem.Field<string>("C3DObjectStyle"),
                            C3DLabelStyle = myItem.Field<string>("C3DLabelStyle"),
                            C3DObjectLayer = myItem.Field<string>("C3DObjectLayer"),
                            C3DLabelLayer = myItem.Field<string>("C3DLabelLayer"),
                            ItemFunction = myItem.Field<string>("ItemFunction")
                         };

            foreach (var myItem in Items)
            {
                // The function keyword is matched case-sensitively. Any other spelling falls
                // through to the default error message.
                switch (myItem.ItemFunction)
                {

                    // The linetype and its scale are set before the layer, so a failed layer
                    // lookup still leaves the drawing's current linetype changed.
                    case "DrawPline":

                        if (FindAndSetLinetype(myItem.LinetypeName, myItem.LinetypeScale))
                        {
                            if (FindAndSetLayer(myItem.LayerName))
                            {
                                // SendStringToExecute queues the command to run after this method
                                // returns, so the layer and linetype set above must already be
                                // committed by then.
                                AcadDoc.SendStringToExecute("Pline\n", true, false, false);
                            }
                            else
                            {
                                ed.WriteMessage("\nLayer '{0}'  Not Found In Current Drawing, Please Load It and Try Again.", myItem.LayerName);
                            }
                        }
                        else
                        {
                            ed.WriteMessage("\nInvalid Linetype Scale {0} or Linetype Name '{1}' Not Found In Current Drawing, Please Load It and Try Again.", myItem.LinetypeScale, myItem.LinetypeName);
                        }

                        break;

                    case "DrawHatch":

                        // HPNAME and HPSCALE are system variables and are already applied at this
                        // point, even when the layer check that follows fails.
                        if (FindAndSetHatchPattern(myItem.BlockOrHatchName, myItem.BlockOrHatchScale))
                        {
                            if (FindAndSetLayer(myItem.LayerName))
                            {
                                AcadDoc.SendStringToExecute("Hatch\n", true, false, false);
                            }
                            else
                            {
                                ed.WriteMessage("\nLayer '{0}'  Not Found In Current Drawing, Please Load It and Try Again.", myItem.LayerName);
                            }
                        }
                        else
                        {
                            ed.WriteMessage("\nHatch Pattern Name '{0}' or Hatch Pattern Scale '{1}' Had An Error.", myItem.BlockOrHatchName, myItem.BlockOrHatchScale);
                        }

                        break;

                    case "InsertBlock":

                        // This may copy a block definition from a library drawing into this
                        // drawing before the layer is checked, and that copy stays even if the
                        // layer is missing.
                        if (FindOrAddBlock(myItem.BlockOrHatchName))
                        {
                            if (FindAndSetLayer(myItem.LayerName))
                            {
                                // The return value is ignored, and InsertBlock returns true even
                                // when its own lookup fails.
                                InsertBlock(myItem.BlockOrHatchName, myItem.BlockOrHatchScale);
                            }
                            else
                            {
                                ed.WriteMessage("\nLayer '{0}'  Not Found In Current Drawing, Please Load It and Try Again.", myItem.LayerName);
                            }
                        }
                        else
                        {
                            ed.WriteMessage("\nBlock Name '{0}' Not Found in Current or Library DWGs, Please Check The Block Name.", myItem.BlockOrHatchName);
                        }
                        break;

                    // When the text style is found but the layer is missing, no message is written
                    // and MTEXT is not started.
                    case "PlaceMtext":

                        if (FindAndSetTextStyle(myItem.TextStyleName))
                        {
                            if (FindAndSetLayer(myItem.LayerName))
                            {
                                AcadDoc.SendStringToExecute("Mtext\n", true, false, false);
                            }
                        }
                        else
                        {
                            ed.WriteMessage("\nText Style Not Found In Current Drawing, Please Load It From The Standard Template Or Use The Create Text Style Tools In the DOT Ribbon.", myItem.TextStyleName);
                        }

                        break;

                    // Both Civil 3D layer settings are written before the command starts. The
                    // object layer is set first, so it stays changed even when setting the label
                    // layer fails.
                    case "C3D_Alignment":

                        //Set the Object and Label Layers
                        if (SetALGObjectLayer(myItem.C3DObjectLayer))
                        {
                            // This runs only after the object layer setting has been committed in
                            // its own transaction.
                            if (SetALGLabelObjectLayer(myItem.C3DLabelLayer))
                            {
                                //Use the Auto Option and No Pick Where Ever Possible
                                AcadDoc.SendStringToExecute("_AeccCreateAlignmentLayout\n", true, false, false);
                            }
                            else
                            {
                                ed.WriteMessage("\nObject Label Layer For Alignment '{0}' Had An Error.", myItem.C3DLabelLayer);
                            }
                        }
                        else
                        {
                            ed.WriteMessage("\nObject Layer For Alignment '{0}' Had An Error.", myItem.C3DObjectLayer);
                        }

                        break;

                    case "C3D_GenNote":

                        if (SetGeneralNoteObjectLayer(myItem.C3DObjectLayer))
                        {
                            AcadDoc.SendStringToExecute("_AeccLblDlgGeneralNote\n", true, false, false);
                        }
                        else
                        {
                            ed.WriteMessage("\nNote Object Layer '{0}'  Not Found In Current Drawing, Please Load It and Try Again.", myItem.C3DObjectLayer);

                        }

                        break;

                    // Points are placed on the current layer, unlike the other Civil 3D cases,
                    // which change the drawing's object layer setting.
                    case "C3D_Point":

                        if (FindAndSetLayer(myItem.C3DObjectLayer))
                        {
                            AcadDoc.SendStringToExecute("_AeccCreatePoints\n", true, false, false);
                        }
                        else
                        {
                            ed.WriteMessage("\nPoint Object Layer '{0}'  Not Found In Current Drawing, Please Load It and Try Again.", myItem.C3DObjectLayer);
                        }

                        break;

                    // The feature line object layer is written to the drawing settings and stays
                    // in place after the command ends.
                    case "C3D_Featureline":

                        if (SetFeatureLineObjectLayer(myItem.C3DObjectLayer))
                        {
                            AcadDoc.SendStringToExecute("_AeccDrawFeatureLine\n", true, false, false);
                        }
                        else
                        {
                            ed.WriteMessage("\nFeature Line Object Layer '{0}'  Not Found In Current Drawing, Please Load It and Try Again.", myItem.C3DObjectLayer);
                        }

                        break;

                    // Also reached when ItemFunction is null, because a switch on a null string
                    // selects default.
                    default:

                        ed.WriteMessage("\nERROR: '{0}' Not A Recognizable Command, Please Edit The Content XML and Fix.", myItem.ItemFunction);
                        break;
                }

            }
        }

        /// <summary>
        /// Makes the layer current only if it already exists and never creates it. LayerTable.Has
        /// is case-insensitive, and a null or empty name throws.
        /// </summary>
        private bool FindAndSetLayer(string LayerName)
        {
            ObjectId layerObjId = ObjectId.Null;
            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    LayerTable lt = (LayerTable)trans.GetObject(db.LayerTableId, OpenMode.ForRead);
                    if (lt.Has(LayerName) == true)
                    {
                        layerObjId = lt[LayerName];
                        // Clayer is a database property and not a table record, yet the commit is
                        // still called before returning so the transaction ends committed.
                        db.Clayer = layerObjId;
                        trans.Commit();
                        return true;
                    }
                    else
                    {
                        // Returning without a commit lets the using block abort the read-only
                        // transaction, and nothing is changed.
                        return false;
                    }
                }
            }
        }

        /// <summary>
        /// Checks for the layer without changing anything. The document lock is held only for the
        /// duration of the read.
        /// </summary>
        private bool FindLayer(string LayerName)
        {
            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    LayerTable lt = (LayerTable)trans.GetObject(db.LayerTableId, OpenMode.ForRead);
                    if (lt.Has(LayerName) == true)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
            }
        }

        /// <summary>
        /// Sets TEXTSTYLE only when the style already exists in the drawing.
        /// </summary>
        private bool FindAndSetTextStyle(string TextStyleName)
        {
            ObjectId TextStyleObjID = ObjectId.Null;
            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    SymbolTable st = (SymbolTable)trans.GetObject(db.TextStyleTableId, OpenMode.ForRead);
                    if (st.Has(TextStyleName) == true)
                    {
                        TextStyleObjID = st[TextStyleName];
                        db.Textstyle = TextStyleObjID;
                        trans.Commit();
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
            }
        }

        /// <summary>
        /// CELTSCALE is set before CELTYPE. Both are skipped if the linetype name is not found, and
        /// the caller prints a second message in that case.
        /// </summary>
        private bool FindAndSetLinetype(string LinetypeName, string LineTypeScale)
        {
            ObjectId LinetypeObjID = ObjectId.Null;
            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    LinetypeTable lt = (LinetypeTable)trans.GetObject(db.LinetypeTableId, OpenMode.ForRead);
                    if (lt.Has(LinetypeName) == true)
                    {
                        LinetypeObjID = lt[LinetypeName];
                        // The scale is resolved from the item's keyword or number. For example,
                        // "TrueScale" with LTSCALE 20 gives 0.05.
                        db.Celtscale = SetLineTypeScale(LineTypeScale);
                        db.Celtype = LinetypeObjID;
                        trans.Commit();
                        return true;
                    }
                    else
                    {
                        ed.WriteMessage("\nLinetype Not Found In Current Drawing, Please Load It From The Standard Drawing or Linetype File.", LinetypeName);
                        return false;
                    }
                }
            }
        }

        /// <summary>
        /// Matching against the hatch pattern list is exact and case-sensitive. The transaction
        /// only wraps the two system variable writes.
        /// </summary>
        private bool FindAndSetHatchPattern(string HatchName, string HatchScale)
        {
            bool HatchFound = false;
            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    // This list holds the patterns available to the program, not patterns stored
                    // in the drawing.
                    foreach (string pattern in HatchPatterns.Instance.AllPatterns)
                    {
                        if (pattern == HatchName)
                        {
                            //Set the Hatch Name and Scale
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("HPNAME", HatchName);
                            // HPSCALE is given a number. For "DWGScale" with LTSCALE 20 the hatch
                            // scale becomes 20.
                            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("HPSCALE", SetBlockOrHatchScale(HatchScale));

                            //Set a Boolean Flag That The Hatch Pattern Has Been Verified
                            HatchFound = true;

                            //Commit the Transaction
                            trans.Commit();

                            //Break Out of Loop Because Found
                            break;
                        }
                        else
                        {
                            HatchFound = false;
                        }
                    }

                    if (HatchFound == true)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
            }
        }

        /// <summary>
        /// Returns true if the block was already defined in the drawing or was copied from the
        /// first library drawing that holds it. The libraries are searched in the order they appear
        /// in the XML.
        /// </summary>
        private bool FindOrAddBlock(string BlockName)
        {
            bool BlockExists = false;
            bool BlockFound = false;
            string BlockPath = null;

            //Get the Directories  & Blocks from Library XML
            // The XML is re-read on every call, so changes to the library take effect without
            // restarting.
            DataTable dtDirs = GetExternalBlockLibraries();

            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    //Check if the Desired Block is Already In The Drawing
                    BlockTable bt = (BlockTable)trans.GetObject(db.BlockTableId, OpenMode.ForRead);
                    // The block table lookup is case-insensitive, so a block whose name differs
                    // only in case counts as present.
                    if (bt.Has(BlockName) == true)
                    {
                        BlockExists = true;
                    }
                    else
                    {
                        BlockExists = false;
                    }

                    //If the Block is Not in the Current Drawing then Proceed Through List of Blocks
                    if (BlockExists == false)
                    {
                        //Read the External Libraries and Proceed
                        var DWGS = from myItem in dtDirs.AsEnumerable()
                                   select new
                                   {
                                       DWGPath = myItem.Field<string>("DWGPath"),
                                       DWGName = myItem.Field<string>("DWGName")
                                   };

                        // Each library drawing is loaded into a separate database. The loop stops
                        // at the first drawing that holds the block.
                        foreach (var DWG in DWGS)
                        {
                            //Declare Temp Database to Read and Insert From
                            Database ExtDb = new Database(false, true);

                            //Read Block From External Database
                            BlockPath = System.Environment.ExpandEnvironmentVariables(DWG.DWGPath + DWG.DWGName);

                            // Environment variables in the path are expanded first. DWGPath has to
                            // end with a separator, because the name is appended directly, for
                            // example C:\Lib\ plus Trees.dwg.
                            if (File.Exists(BlockPath) == true)
                            {
                                try
                                {
                                    // The file is opened for read and shared, so a library drawing
                                    // that others have open can still be read.
                                    ExtDb.ReadDwgFile(BlockPath, FileShare.Read, true, "");

                                    //Create a Variable to Store the list of Blocks for the Clone Method
                                    ObjectIdCollection blockIds = new ObjectIdCollection();

                                    //Get the Transaction Manager of the External Database
                                    Autodesk.AutoCAD.DatabaseServices.TransactionManager tm = ExtDb.TransactionManager;

                                    //Read In the Block List in External Database
                                    using (Transaction myT = tm.StartTransaction())
                                    {
                                        // Only the external database's own transaction may open
                                        // its objects. The outer transaction belongs to the active
                                        // drawing.
                                        BlockTable tempBT = (BlockTable)myT.GetObject(ExtDb.BlockTableId, OpenMode.ForRead, false);

                                        //Cycle Through the Blocks in the External Database
                                        foreach (ObjectId btrId in tempBT)
                                        {
                                            BlockTableRecord btr =
                                                (BlockTableRecord)tm.GetObject(btrId, OpenMode.ForRead, false);

                                            // Anonymous blocks and layout blocks are skipped so
                                            // that only named block definitions can match. The
                                            // name comparison is case-sensitive here, unlike the
                                            // check in the current drawing.
                                            if (btr.IsAnonymous == false && btr.IsLayout == false)
                                            {
                                                if (btr.Name == BlockName)
                                                {
                                                    BlockFound = true;
                                                    blockIds.Add(btrId);
                                                    btr.Dispose();
                                                    break;
                                                }
                                                else
                                                {
                                                    BlockFound = false;
                                                }
                                            }
                                        }


                                        //If The Block is Found in the External Database Clone and CLose
                                        if (BlockFound == true)
                                        {
                                            IdMapping iMap = new IdMapping();
                                            // DuplicateRecordCloning.Ignore keeps existing records
                                            // such as layers in the target and adds only the
                                            // missing ones along with the block.
                                            ExtDb.WblockCloneObjects(blockIds, db.BlockTableId, iMap, DuplicateRecordCloning.Ignore, false);

                                            ed.WriteMessage("\nBlock {0} Added From External DWG Library {1} Found at: {2}.\n", BlockName, DWG.DWGName, BlockPath);
                                            // The commit of the active drawing's transaction makes
                                            // the cloned definition permanent. Without it the
                                            // clone would be rolled back when the transaction is
                                            // disposed.
                                            trans.Commit();
                                            break;
                                        }

                                    }

                                    //Dispose the Transaction Manager of the External Database
                                    tm.Dispose();

                                }
                                catch (Autodesk.AutoCAD.Runtime.Exception ex)
                                {
                                    ed.WriteMessage("\nError Reading External DWG Library '{0}': " + ex.Message, DWG.DWGName);
                                }
                            }
                            else
                            {
                                //Skip This Because File Path Does Not Exist
                            }
                        }
                    }
                }

                // The result is evaluated after the transaction has ended, so a committed clone is
                // already visible to FindBlock.
                if (BlockExists == true || BlockFound == true)
                {
                    return true;
                }
                else
                {
                    ed.WriteMessage("\nERROR: Block Name '{0}' Not Found In Current or Library DWGs.", BlockName);
                    return false;
                }
            }
        }

        /// <summary>
        /// Resolves a library scale keyword or number into CELTSCALE. "DWGScale" gives 1, which
        /// leaves the global LTSCALE to set the size, and "TrueScale" cancels LTSCALE out. For
        /// example, LTSCALE 20 gives 0.05, and 20 × 0.05 gives an effective scale of 1.
        /// </summary>
        private double SetLineTypeScale(string ValueOfScaleAsString)
        {
            double DWGScale = db.Ltscale;

            //Default Return Value
            double ValueToReturn;

            switch (ValueOfScaleAsString)
            {
                //Scale Set By CAD System As A Ratio of the LTScale
                case "DWGScale":
                    ValueToReturn = 1.0;
                    break;

                case "TrueScale":
                    // If LTSCALE were 0 this would be infinity. LTSCALE is normally kept positive
                    // by the program.
                    ValueToReturn = 1.0 / DWGScale;
                    break;

                default:
                    double ConvertedScale;

                    //Attempt to Convert The String Value to a Double
                    try
                    {
                        // The text is parsed with the current culture, so "0,5" and "0.5" are read
                        // differently depending on the system's regional settings. A null string
                        // gives 0 and not an error.
                        ConvertedScale = Convert.ToDouble(ValueOfScaleAsString);
                    }
                    //No Number Found Then Must be Text or ""
                    catch (FormatException)
                    {
                        ConvertedScale = 1.0;
                        ed.WriteMessage("\n'{0}' Is Not A Valid Linetype Scale, Please Fix Database For This Item.", ValueOfScaleAsString);
                    }

                    // A positive number is returned as it is; zero, a negative number or a
                    // missing value falls back to 1.
                    if (ConvertedScale > 0)
                    {
                        ValueToReturn = ConvertedScale;
                    }
                    else
                    {
                        ValueToReturn = 1.0;
                    }

                    break;
            }
            return ValueToReturn;
        }

        /// <summary>
        /// Plain numbers are used as they are. "DWGScale" takes on LTSCALE, and any other text,
        /// including an empty string, gives 1.
        /// </summary>
        private double SetBlockOrHatchScale(string ValueOfScaleAsString)
        {
            double ValueToReturn;

            //Attempt to Convert The String Value to a Double
            try
            {
                ValueToReturn = Convert.ToDouble(ValueOfScaleAsString);
            }
            //If the Value Is Not a Number Check for the DWGScale Keyword
            catch (FormatException)
            {
                if (ValueOfScaleAsString == "DWGScale")
                {
                    ValueToReturn = db.Ltscale;
                }
                else
                {
                    ValueToReturn = 1.0;
                }
            }
            return ValueToReturn;
        }

        /// <summary>
        /// Points the Civil 3D general note label layer setting at an existing layer. The
        /// comparison is case-insensitive, and the setting is left untouched when it already
        /// matches.
        /// </summary>
        private bool SetGeneralNoteObjectLayer(string C3DObjectLayer)
        {
            //Check if the Layer is Found
            if (FindLayer(C3DObjectLayer) == true)
            {
                using (DocumentLock aclock = AcadDoc.LockDocument())
                {
                    using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                    {
                        //Find the Current Value for the Object Layer
                        string c3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.GeneralNoteLabel).LayerName.ToString();

                        //Cross Check The Current Value vs. Desired Value
                        if (C3DObjectLayer.ToUpper() != c3dfLayerName.ToUpper())
                        {
                            // Writing LayerName can throw inside Civil 3D. That is caught here and
                            // reported as false.
                            try
                            {
                                //Set the Layer
                                CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.GeneralNoteLabel).LayerName = C3DObjectLayer;

                                //Use This to Check The Value Was Set Correctly
                                string newc3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.GeneralNoteLabel).LayerName.ToString();

                                //Write Out to the Status Bar
                                ed.WriteMessage("\nGeneral Note Object Layer Set to '{0}'.\n", newc3dfLayerName);

                                //Commit The Change
                                trans.Commit();

                                return true;
                            }
                            catch (Autodesk.AutoCAD.Runtime.Exception ex)
                            {
                                ed.WriteMessage("\nError Setting Object Layer '{0}': " + ex.Message, C3DObjectLayer);
                                return false;
                            }
                        }
                        //If there's a Double Match but Out of the If Statement then Just go on Through without action.
                        else if (C3DObjectLayer.ToUpper() == c3dfLayerName.ToUpper())
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                }
            }
            else
            {
                ed.WriteMessage("\nObject Layer '{0}' Not Found In Current Drawing For Object Layer, Please Load It From The Standard Layers.", C3DObjectLayer);
                return false;
            }
        }

        /// <summary>
        /// This follows the same pattern as the general note method, applied to the drawing's
        /// alignment object layer setting.
        /// </summary>
        private bool SetALGObjectLayer(string C3DObjectLayer)
        {
            //Check if the Layer is Found
            if (FindLayer(C3DObjectLayer) == true)
            {
                using (DocumentLock aclock = AcadDoc.LockDocument())
                {
                    using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                    {
                        //Find the Current Value for the Object Layer
                        string c3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Alignment).LayerName.ToString();

                        //Cross Check The Current Value vs. Desired Value
                        if (C3DObjectLayer.ToUpper() != c3dfLayerName.ToUpper())
                        {
                            try
                            {
                                //Set the Layer
                                CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Alignment).LayerName = C3DObjectLayer;

                                //Use This to Check The Value Was Set Correctly
                                string newc3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Alignment).LayerName.ToString();

                                //Write Out to the Status Bar
                                ed.WriteMessage("\nAlignment Object Layer Set to '{0}'.\n", newc3dfLayerName);

                                //Commit The Change
                                trans.Commit();

                                return true;
                            }
                            catch (Autodesk.AutoCAD.Runtime.Exception ex)
                            {
                                ed.WriteMessage("\nError Setting Object Layer '{0}': " + ex.Message, C3DObjectLayer);
                                return false;
                            }
                        }
                        //If there's a Double Match but Out of the If Statement then Just go on Through without action.
                        else if (C3DObjectLayer.ToUpper() == c3dfLayerName.ToUpper())
                        {
                            return true;

                        }
                        else
                        {
                            return false;
                        }
                    }
                }
            }
            else
            {
                ed.WriteMessage("\nObject Layer '{0}' Not Found In Current Drawing, Please Load It From The Standard Layers.", C3DObjectLayer);
                return false;
            }
        }

        /// <summary>
        /// This follows the same pattern, applied to the alignment labeling layer setting.
        /// </summary>
        private bool SetALGLabelObjectLayer(string C3DObjectLabelLayer)
        {
            //Check if the Label Layer is Found
            if (FindLayer(C3DObjectLabelLayer) == true)
            {
                using (DocumentLock aclock = AcadDoc.LockDocument())
                {
                    using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                    {
                        //Find the Current Value for the Object Label Layer
                        string c3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.AlignmentLabeling).LayerName.ToString();

                        //Cross Check The Current Value vs. Desired Value
                        if (C3DObjectLabelLayer.ToUpper() != c3dfLayerName.ToUpper())
                        {
                            try
                            {
                                //Set the Layer
                                CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.AlignmentLabeling).LayerName = C3DObjectLabelLayer;

                                //Use This to Check The Value Was Set Correctly
                                string newc3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.AlignmentLabeling).LayerName.ToString();

                                //Write Out to the Status Bar
                                ed.WriteMessage("\nAlignment Label Object Layer Set to '{0}'.\n", newc3dfLayerName);

                                //Commit The Change
                                trans.Commit();

                                return true;
                            }
                            catch (Autodesk.AutoCAD.Runtime.Exception ex)
                            {
                                ed.WriteMessage("\nError Setting Object Label Layer '{0}': " + ex.Message, C3DObjectLabelLayer);
                                return false;
                            }
                        }
                        //If there's a Double Match but Out of the If Statement then Just go on Through without action.
                        else if (C3DObjectLabelLayer.ToUpper() == c3dfLayerName.ToUpper())
                        {
                            return true;

                        }
                        else
                        {
                            return false;
                        }
                    }
                }
            }
            else
            {
                ed.WriteMessage("\nObject Label Layer '{0}' Not Found In Current Drawing, Please Load It From The Standard Layers.", C3DObjectLabelLayer);
                return false;
            }
        }

        /// <summary>
        /// This follows the same pattern, applied to the feature line object layer setting. Its
        /// success message has no leading newline.
        /// </summary>
        private bool SetFeatureLineObjectLayer(string C3DObjectLayer)
        {
            //Check if the Layer is Found
            if (FindLayer(C3DObjectLayer) == true)
            {
                using (DocumentLock aclock = AcadDoc.LockDocument())
                {
                    using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                    {
                        //Find the Current Value for the Object Layer
                        string c3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Featureline).LayerName.ToString();

                        //Cross Check The Current Value vs. Desired Value
                        if (C3DObjectLayer.ToUpper() != c3dfLayerName.ToUpper())
                        {
                            try
                            {
                                //Set the Layer
                                CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Featureline).LayerName = C3DObjectLayer;

                                //Use This to Check The Value Was Set Correctly
                                string newc3dfLayerName = CivilDoc.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Featureline).LayerName.ToString();

                                //Write Out to the Status Bar
                                ed.WriteMessage("FeatureLine Object Layer Set to '{0}'.\n", newc3dfLayerName);

                                //Commit The Change
                                trans.Commit();

                                return true;
                            }
                            catch (Autodesk.AutoCAD.Runtime.Exception ex)
                            {
                                ed.WriteMessage("\nError Setting Object Layer '{0}': " + ex.Message, C3DObjectLayer);
                                return false;
                            }
                        }
                        //If there's a Double Match but Out of the If Statement then Just go on Through without action.
                        else if (C3DObjectLayer.ToUpper() == c3dfLayerName.ToUpper())
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                }
            }
            else
            {
                ed.WriteMessage("\nObject Layer '{0}' Not Found In Current Drawing, Please Load It From The Standard Layers.", C3DObjectLayer);
                return false;
            }
        }

        /// <summary>
        /// Prompts for a point and an angle, then queues a command-line INSERT. Both the X and the
        /// Y scale come from SetBlockOrHatchScale, and the Z scale is left for the command to
        /// prompt or default.
        /// </summary>
        private bool InsertBlock(string BlockName, string ScaleAsString)
        {
            //Check if the requested darwing is Found in Current File
            if (FindBlock(BlockName) == true)
            {
                // The view is saved and then put back so the prompt starts from the same view.
                ViewTableRecord view = ed.GetCurrentView();
                PromptPointOptions PromptInsertionPoint = new PromptPointOptions("");
                PromptInsertionPoint.Message = "\nSpecify Insertion Point: ";
                ed.SetCurrentView(view);

                //Prompt User to Pick an Insertion Point                
                PromptPointResult ptres = AcadDoc.Editor.GetPoint(PromptInsertionPoint);

                //Assing the X,Y,Z Values of the Point to a Temp Variable
                Point3d ptres_value = ptres.Value;

                // Only Cancel stops the insert. Any other non-OK status still goes ahead with the
                // default point in ptres.Value.
                if (ptres.Status == PromptStatus.Cancel) return false;

                //Ask User For an Angle
                PromptStringOptions RotationAngle = new PromptStringOptions("\nSpecify Rotation Angle: ");
                RotationAngle.AllowSpaces = false;

                //Store The Angle Value
                PromptResult pResRotation = AcadDoc.Editor.GetString(RotationAngle);

                string Angle = null;
                //If the Result is Empty Then Return a 0 for the Angle Value
                if (pResRotation.StringResult == "")
                {
                    Angle = "0";
                }
                else
                {
                    //Convert the String to a Double and the Back to a String to make sure its Legitimate
                    try
                    {
                        Angle = Convert.ToString(Convert.ToDouble(pResRotation.StringResult));
                    }
                    //No Number Found Then Nothing is Inserted
                    catch (FormatException)
                    {
                        ed.WriteMessage("\n'{0}' Is Not A Valid Rotation Angle.", pResRotation.StringResult);
                        return false;
                    }
                }

                //Send the Command Line Insertion Value
                string myCommand = ("-INSERT " + BlockName + '\r' + ptres_value.X.ToString() + "," + ptres_value.Y.ToString() +"," + ptres_value.Z.ToString() + " " + Convert.ToString(SetBlockOrHatchScale(ScaleAsString))
                    + " " + Convert.ToString(SetBlockOrHatchScale(ScaleAsString)) + " "  + Angle  + "\n");

                // For example, block TREE at (10,20,0) with scale 20 and angle 45 queues "-INSERT
                // TREE\r10,20,0 20 20 45\n". The \r answers the block name prompt and each space
                // ends one more prompt. Coordinates are formatted with the current culture.
                AcadDoc.SendStringToExecute(myCommand, true, false, false);
            }
            else
            {
                ed.WriteMessage("\nBlock '{0}' Not Found In Current DWG, Please Insert Block and Try Again.\n", BlockName);
            }

            // This returns true in every case except when the point prompt is cancelled or the
            // angle is not a number.
            return true;
        }

        /// <summary>
        /// Checks only the active drawing's block table, never the library drawings, and makes no
        /// changes.
        /// </summary>
        private bool FindBlock(string BlockName)
        {
            using (DocumentLock aclock = AcadDoc.LockDocument())
            {
                using (Transaction trans = AcadDoc.TransactionManager.StartTransaction())
                {
                    BlockTable bt = (BlockTable)trans.GetObject(db.BlockTableId, OpenMode.ForRead);
                    if (bt.Has(BlockName) == true)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
            }
        }
    }
}
