using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Autodesk.AutoCAD.ApplicationServices;
using ContentManager;

namespace ContentManagerTests
{
    /// <summary>
    /// Opens a drawing in the host's API as the host does, and drives the part's dialog as a user
    /// does, with the console captured.
    /// </summary>
    internal sealed class Cad : IDisposable
    {
        private readonly StringWriter console = new StringWriter();
        private readonly TextWriter oldOut = Console.Out;
        private readonly TextReader oldIn = Console.In;

        // The sample drawing's records, less those a test leaves out, plus those it adds.
        public Cad(string answers = "", string[] without = null, params string[] with)
        {
            string file = Path.GetTempFileName();
            File.WriteAllLines(file, File.ReadAllLines(Path.Combine(Root, "stubs", "Sample.dwg")).Except(without ?? new string[0]).Concat(with));
            // The library's drawings are found from the repository root, as the README starts the host.
            Directory.SetCurrentDirectory(Root);
            Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.Open(file);
            File.Delete(file);
            Console.SetOut(console);
            Console.SetIn(new StringReader(answers));
        }

        public static string Root
        {
            get { return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(typeof(Cad).Assembly.Location), "..", "..", "..")); }
        }

        public Document Document { get; private set; }

        public string Output { get { return console.ToString(); } }

        /// <summary>
        /// Runs the C3DContentManager command as the host does and returns the dialog it opened.
        /// </summary>
        public Form OpenDialog()
        {
            new CMApp().ContentManager_Run();
            return System.Windows.Forms.Application.OpenForms.OfType<CMDialog>().Last();
        }

        public static IEnumerable<string> Items(Form dialog, string list)
        {
            ComboBox combo = (ComboBox)dialog.Controls[list];
            return combo.Items.Cast<object>().Select(combo.GetItemText);
        }

        public static void Choose(Form dialog, string list, string item)
        {
            ComboBox combo = (ComboBox)dialog.Controls[list];
            combo.SelectedIndex = Items(dialog, list).ToList().IndexOf(item);
        }

        /// <summary>
        /// Chooses the item in the dialog, clicks OK and closes it.
        /// </summary>
        public void Launch(string type, string area, string item)
        {
            using (Form dialog = OpenDialog())
            {
                Choose(dialog, "cmbTypeSheet", type);
                Choose(dialog, "cmbDocumentArea", area);
                Choose(dialog, "cmbItemData", item);
                ((Button)dialog.Controls["cmdOK"]).PerformClick();
            }
        }

        public string Variable(string name)
        {
            return Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable(name);
        }

        public void Dispose()
        {
            Console.SetOut(oldOut);
            Console.SetIn(oldIn);
        }
    }
}
