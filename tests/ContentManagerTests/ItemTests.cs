/*
 * Drives the OK path of the content manager for each item function in the library and checks what
 * each one leaves behind: system variables, Civil 3D object layer settings and command line
 * output. The functions are drawing a polyline or hatch, inserting a block, placing mtext and
 * pointing object layers. Most tests launch a library row chosen by type, area and item through
 * Cad.Launch. The private Launch instead builds a one-row table from column and value pairs and
 * hands it to CMData.LaunchItem, so a test can try values the library lacks. Cad's first argument
 * supplies the answers typed at prompts, and its second names drawing entries to leave out.
 */
using System.Data;
using System.IO;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.Civil.ApplicationServices;
using Autodesk.Civil.Settings;
using ContentManager;
using Xunit;

namespace ContentManagerTests
{
    /// <summary>
    /// OK on each kind of library item, on the sample drawing (LTSCALE 20) written out by each test.
    /// </summary>
    public class ItemTests
    {
        [Fact]
        public void DrawPlineSetsScaleLinetypeAndLayerThenQueuesPline()
        {
            using (Cad cad = new Cad())
            {
                cad.Launch("Roadway Plans", "Pavement", "Edge of Pavement");

                // 0.05 equals 1/20, the reciprocal of the sample drawing's LTSCALE of 20.
                Assert.Equal("0.05", cad.Variable("CELTSCALE"));
                Assert.Equal("DASHED", cad.Variable("CELTYPE"));
                Assert.Equal("C-ROAD-EDGE", cad.Variable("CLAYER"));
                // The queued command is the last thing written, so EndsWith passes whatever
                // messages come before it.
                Assert.EndsWith("Command: Pline\n", cad.Output);
            }
        }

        [Fact]
        public void DrawHatchSetsPatternScaleAndLayerThenQueuesHatch()
        {
            using (Cad cad = new Cad())
            {
                cad.Launch("Roadway Plans", "Pavement", "Pavement Hatch");

                Assert.Equal("ANSI31", cad.Variable("HPNAME"));
                // HPSCALE 20 is the same figure as the sample drawing's LTSCALE.
                Assert.Equal("20", cad.Variable("HPSCALE"));
                Assert.Equal("C-ROAD-PATT", cad.Variable("CLAYER"));
                Assert.EndsWith("Command: Hatch\n", cad.Output);
            }
        }

        [Fact]
        public void InsertBlockCopiesTheBlockFromTheLibraryThenQueuesInsert()
        {
            // The two input lines answer the insertion point and rotation prompts in order: point
            // 10,20, then angle 45.
            using (Cad cad = new Cad("10,20\n45\n"))
            {
                cad.Launch("Survey Plans", "Points and Symbols", "Tree");

                // TREE is first copied from the library drawing. The queued -INSERT then gets the
                // point with a zero Z added, X and Y scales of 20, and the typed angle.
                Assert.Equal("\nBlock TREE Added From External DWG Library BlockLibrary.dwg Found at: stubs/BlockLibrary.dwg.\n"
                    + "\nSpecify Insertion Point: \nSpecify Rotation Angle: Command: -INSERT TREE\n10,20,0 20 20 45\n", cad.Output);
                // Confirms that the copy reached this drawing's block table, not just that the
                // command was queued.
                Assert.True(Blocks(cad).Has("TREE"));
                Assert.Equal("V-VEG-TREE", cad.Variable("CLAYER"));
            }
        }

        [Fact]
        public void AngleThatIsNotANumberIsReportedAndNothingIsInserted()
        {
            using (Cad cad = new Cad("10,20\nNorth\n"))
            {
                cad.Launch("Survey Plans", "Points and Symbols", "North Arrow");

                // A non-numeric angle ends the launch at the message, with no -INSERT queued and
                // no trailing newline.
                Assert.Equal("\nSpecify Insertion Point: \nSpecify Rotation Angle: \n'North' Is Not A Valid Rotation Angle.", cad.Output);
            }
        }

        [Fact]
        public void PlaceMtextSetsTextStyleAndLayerThenQueuesMtext()
        {
            using (Cad cad = new Cad())
            {
                cad.Launch("Survey Plans", "Annotation", "General Note");

                Assert.Equal("ROMANS", cad.Variable("TEXTSTYLE"));
                Assert.Equal("C-ANNO-TEXT", cad.Variable("CLAYER"));
                Assert.EndsWith("Command: Mtext\n", cad.Output);
            }
        }

        [Fact]
        public void CivilItemsPointTheObjectLayerSettingsThenQueueTheirCommands()
        {
            using (Cad cad = new Cad())
            {
                // The four launches share one drawing and one output, so the combined string below
                // checks their order as well as their content.
                cad.Launch("Roadway Plans", "Alignments", "Centerline Alignment");
                cad.Launch("Roadway Plans", "Alignments", "Grading Feature Line");
                cad.Launch("Survey Plans", "Annotation", "General Note Label");
                cad.Launch("Survey Plans", "Points and Symbols", "Survey Point");

                Assert.Equal("C-ROAD-CNTR", Setting(SettingsObjectLayerType.Alignment));
                Assert.Equal("C-ROAD-CNTR-TEXT", Setting(SettingsObjectLayerType.AlignmentLabeling));
                Assert.Equal("C-TOPO-FEAT", Setting(SettingsObjectLayerType.Featureline));
                Assert.Equal("C-ANNO-NOTE", Setting(SettingsObjectLayerType.GeneralNoteLabel));
                // Survey Point is launched last, which leaves CLAYER on V-NODE.
                Assert.Equal("V-NODE", cad.Variable("CLAYER"));
                // The centerline item sets two settings before its command, while Survey Point
                // prints no setting message before _AeccCreatePoints.
                Assert.Equal("\nAlignment Object Layer Set to 'C-ROAD-CNTR'.\n\nAlignment Label Object Layer Set to 'C-ROAD-CNTR-TEXT'.\n"
                    + "Command: _AeccCreateAlignmentLayout\n"
                    + "FeatureLine Object Layer Set to 'C-TOPO-FEAT'.\nCommand: _AeccDrawFeatureLine\n"
                    + "\nGeneral Note Object Layer Set to 'C-ANNO-NOTE'.\nCommand: _AeccLblDlgGeneralNote\n"
                    + "Command: _AeccCreatePoints\n", cad.Output);
            }
        }

        [Fact]
        public void ItemWithACommaInItsDescriptionKeepsEachValueInItsColumn()
        {
            // The library sits next to the assembly that holds CMData.
            string library = Path.Combine(Path.GetDirectoryName(typeof(CMData).Assembly.Location), "ContentManager.xml");
            string text = File.ReadAllText(library);
            // Only the quoted item name changes, so the comma falls inside a single value and the
            // row's other columns must still be read from their own places.
            File.WriteAllText(library, text.Replace("\"Edge of Pavement\"", "\"Edge of Pavement, Left\""));
            try
            {
                using (Cad cad = new Cad())
                {
                    cad.Launch("Roadway Plans", "Pavement", "Edge of Pavement, Left");

                    Assert.Equal("C-ROAD-EDGE", cad.Variable("CLAYER"));
                    Assert.EndsWith("Command: Pline\n", cad.Output);
                }
            }
            finally
            {
                // Restores the exact text read earlier, even when an assertion has failed.
                File.WriteAllText(library, text);
            }
        }

        [Theory]
        [InlineData("LAYER C-ROAD-EDGE", "Edge of Pavement", "\nLayer 'C-ROAD-EDGE'  Not Found In Current Drawing, Please Load It and Try Again.")]
        [InlineData("LINETYPE DASHED", "Edge of Pavement", "\nLinetype Not Found In Current Drawing, Please Load It From The Standard Drawing or Linetype File."
            + "\nInvalid Linetype Scale TrueScale or Linetype Name 'DASHED' Not Found In Current Drawing, Please Load It and Try Again.")]
        [InlineData("LAYER C-TOPO-FEAT", "Grading Feature Line", "\nObject Layer 'C-TOPO-FEAT' Not Found In Current Drawing, Please Load It From The Standard Layers."
            + "\nFeature Line Object Layer 'C-TOPO-FEAT'  Not Found In Current Drawing, Please Load It and Try Again.")]
        public void MissingLayerOrLinetypeGivesItsMessageAndQueuesNothing(string missing, string item, string message)
        {
            // There are no prompt answers, and the named layer or linetype is left out of the
            // drawing.
            using (Cad cad = new Cad("", new[] { missing }))
            {
                // Edge of Pavement is listed under Pavement, and the feature line item under
                // Alignments.
                cad.Launch("Roadway Plans", item == "Edge of Pavement" ? "Pavement" : "Alignments", item);

                Assert.Equal(message, cad.Output);
                // CLAYER stays on layer 0, so a failed check leaves the current layer unchanged.
                Assert.Equal("0", cad.Variable("CLAYER"));
            }
        }

        [Theory]
        [InlineData("DWGScale", "1", "")]
        [InlineData("2.5", "2.5", "")]
        [InlineData("Dashes", "1", "\n'Dashes' Is Not A Valid Linetype Scale, Please Fix Database For This Item.")]
        public void LinetypeScaleKeywordsAndNumbers(string scale, string celtscale, string message)
        {
            using (Cad cad = new Cad())
            {
                // The DWGScale keyword gives 1 and a number is used as written. Any other text
                // gives the message and leaves CELTSCALE at 1, yet the Pline is still queued.
                Launch("DrawPline", "LayerName", "C-ROAD-EDGE", "LinetypeName", "DASHED", "LinetypeScale", scale);

                Assert.Equal(celtscale, cad.Variable("CELTSCALE"));
                Assert.Equal(message + "Command: Pline\n", cad.Output);
            }
        }

        [Fact]
        public void BlockAlreadyInTheDrawingIsInsertedAndOneNowhereIsReported()
        {
            // 1,2,3 answers the point prompt with its own Z, and the empty line leaves the
            // rotation at 0, as the output shows.
            using (Cad cad = new Cad("1,2,3\n\n"))
            {
                cad.Launch("Survey Plans", "Points and Symbols", "North Arrow");
                // This row names a block that neither this drawing nor the library holds.
                Launch("InsertBlock", "LayerName", "0", "BlockOrHatchName", "NOPE");

                Assert.False(Blocks(cad).Has("NOPE"));
                // No 'Added From' line precedes NORTH-ARROW's insert, since that block is already
                // in the drawing. The second row prints two messages and queues nothing.
                Assert.Equal("\nSpecify Insertion Point: \nSpecify Rotation Angle: Command: -INSERT NORTH-ARROW\n1,2,3 1 1 0\n"
                    + "\nERROR: Block Name 'NOPE' Not Found In Current or Library DWGs."
                    + "\nBlock Name 'NOPE' Not Found in Current or Library DWGs, Please Check The Block Name.", cad.Output);
            }
        }

        [Fact]
        public void SettingThatAlreadyMatchesIsLeftWithoutMessage()
        {
            using (Cad cad = new Cad())
            {
                // The setting is preset to a lowercase form of the item's layer. The launch counts
                // this as a match, keeps it as it is and prints no message for it.
                CivilApplication.ActiveDocument.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(SettingsObjectLayerType.Alignment).LayerName = "c-road-cntr";

                cad.Launch("Roadway Plans", "Alignments", "Centerline Alignment");

                Assert.Equal("c-road-cntr", Setting(SettingsObjectLayerType.Alignment));
                Assert.Equal("\nAlignment Label Object Layer Set to 'C-ROAD-CNTR-TEXT'.\nCommand: _AeccCreateAlignmentLayout\n", cad.Output);
            }
        }

        [Fact]
        public void UnknownFunctionGivesItsError()
        {
            using (Cad cad = new Cad())
            {
                Launch("DrawCircle");

                // An unknown ItemFunction queues nothing and writes only this error.
                Assert.Equal("\nERROR: 'DrawCircle' Not A Recognizable Command, Please Edit The Content XML and Fix.", cad.Output);
            }
        }

        // Launches one library row that the test makes, as OK does with the chosen row.
        private static void Launch(string itemFunction, params string[] columnsAndValues)
        {
            // Clone copies the library table's columns without its rows, so the new row has every
            // column the real rows have.
            CMData data = new CMData();
            DataTable item = data.GetTable().Clone();
            DataRow row = item.NewRow();
            row["ItemFunction"] = itemFunction;
            // The pairs come as name, value, name, value; columns not named keep their default.
            for (int i = 0; i < columnsAndValues.Length; i += 2)
                row[columnsAndValues[i]] = columnsAndValues[i + 1];
            item.Rows.Add(row);
            data.LaunchItem(item);
        }

        private static BlockTable Blocks(Cad cad)
        {
            // The table is opened for read only, and callers only test names on it with Has.
            using (Transaction trans = cad.Document.TransactionManager.StartTransaction())
                return (BlockTable)trans.GetObject(cad.Document.Database.BlockTableId, OpenMode.ForRead);
        }

        private static string Setting(SettingsObjectLayerType type)
        {
            // Reads, from the active Civil document, the object layer setting that the launches
            // above change.
            return CivilApplication.ActiveDocument.Settings.DrawingSettings.ObjectLayerSettings.GetObjectLayerSetting(type).LayerName;
        }
    }
}
