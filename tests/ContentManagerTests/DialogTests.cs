/*
 * Checks the content manager dialog's three cascading lists, where each list shows the entries
 * under the one chosen above it, and checks that a missing library file gives an alert and leaves
 * all three lists empty. Each test opens its own Cad and dialog and disposes both before it ends.
 */
using System.IO;
using System.Linq;
using Xunit;

namespace ContentManagerTests
{
    public class DialogTests
    {
        [Fact]
        public void DialogListsTheLibraryByTypeThenAreaThenItem()
        {
            using (Cad cad = new Cad())
            using (var dialog = cad.OpenDialog())
            {
                // With nothing chosen yet, the area and item lists already hold the entries under
                // the first type and that type's first area.
                Assert.Equal(new[] { "Roadway Plans", "Survey Plans" }, Cad.Items(dialog, "cmbTypeSheet"));
                Assert.Equal(new[] { "Pavement", "Alignments" }, Cad.Items(dialog, "cmbDocumentArea"));
                Assert.Equal(new[] { "Edge of Pavement", "Pavement Hatch" }, Cad.Items(dialog, "cmbItemData"));

                // Choosing a type refills the area list, and choosing an area refills the item
                // list, in the order the library gives them.
                Cad.Choose(dialog, "cmbTypeSheet", "Survey Plans");
                Assert.Equal(new[] { "Annotation", "Points and Symbols" }, Cad.Items(dialog, "cmbDocumentArea"));
                Cad.Choose(dialog, "cmbDocumentArea", "Points and Symbols");
                Assert.Equal(new[] { "Survey Point", "North Arrow", "Tree" }, Cad.Items(dialog, "cmbItemData"));
            }
        }

        [Fact]
        public void MissingLibraryGivesTheAlertAndEmptyLists()
        {
            string library = Path.Combine(Path.GetDirectoryName(typeof(ContentManager.CMData).Assembly.Location), "ContentManager.xml");
            // The library is moved aside, not deleted, so the finally block can put it back for
            // the other tests that read it.
            File.Move(library, library + ".away");
            try
            {
                using (Cad cad = new Cad())
                using (var dialog = cad.OpenDialog())
                {
                    // The alert is matched exactly as the dialog writes it, letter for letter.
                    Assert.Contains("Make Sure That The 'ContenrManager.xml' File is Stored Next to the 'ConentManager.dll'.", cad.Output);
                    Assert.Empty(Cad.Items(dialog, "cmbTypeSheet"));
                    Assert.Empty(Cad.Items(dialog, "cmbDocumentArea"));
                    Assert.Empty(Cad.Items(dialog, "cmbItemData"));
                }
            }
            finally
            {
                File.Move(library + ".away", library);
            }
        }
    }
}
