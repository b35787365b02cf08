// Stand-in for the CAD host's Autodesk.AutoCAD.ApplicationServices namespaces: the application,
// its open drawing and the members the parts call. The host keeps one drawing open.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.Civil.ApplicationServices;

namespace Autodesk.AutoCAD.ApplicationServices
{
    public static class Application
    {
        /// <summary>
        /// Shows the form and returns at once; the host's command loop runs the form's message
        /// loop until it is closed.
        /// </summary>
        public static void ShowModelessDialog(IWin32Window owner, Form formToShow, bool persistSizeAndPosition)
        {
            formToShow.Show(owner);
        }
    }

    public class DocumentCollection
    {
        public Document MdiActiveDocument { get; private set; }

        /// <summary>
        /// Opens the drawing file, or a new drawing when there is none, as the active document.
        /// </summary>
        internal Document Open(string fileName)
        {
            Database database = new Database(fileName == null, true);
            if (fileName != null)
                database.ReadDwgFile(fileName, FileShare.Read, true, "");
            return MdiActiveDocument = new Document(database);
        }
    }

    public class Document
    {
        internal Document(Database database)
        {
            Database = database;
            Editor = new Editor();
            CivilDocument = new CivilDocument();
        }

        public Database Database { get; private set; }

        public Editor Editor { get; private set; }

        public DatabaseServices.TransactionManager TransactionManager { get { return Database.TransactionManager; } }

        internal CivilDocument CivilDocument { get; private set; }

        public DocumentLock LockDocument()
        {
            return new DocumentLock();
        }

        /// <summary>
        /// Queues a command string; the stand-in echoes it after the prompt, each Enter on a line of
        /// its own, and runs no host command.
        /// </summary>
        public void SendStringToExecute(string command, bool activate, bool wrapUpInactiveDoc, bool echoCommand)
        {
            Console.Write("Command: " + command.Replace('\r', '\n'));
        }
    }

    public sealed class DocumentLock : IDisposable
    {
        public void Dispose()
        {
        }
    }
}

namespace Autodesk.AutoCAD.ApplicationServices.Core
{
    public static class Application
    {
        private static readonly Dictionary<string, object> systemVariables = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
        {
            { "HPNAME", "ANSI31" },
            { "HPSCALE", 1.0 },
        };

        private static readonly DocumentCollection documentManager = new DocumentCollection();

        public static DocumentCollection DocumentManager { get { return documentManager; } }

        public static void ShowAlertDialog(string message)
        {
            Console.WriteLine(message);
        }

        public static void SetSystemVariable(string name, object value)
        {
            systemVariables[name] = value;
        }

        /// <summary>
        /// The value of a system variable as the command line shows it, or null for an unknown
        /// name. The drawing's own variables are read from the active drawing.
        /// </summary>
        internal static string GetSystemVariable(string name)
        {
            Database db = documentManager.MdiActiveDocument.Database;
            object value;
            switch (name.ToUpperInvariant())
            {
                case "CLAYER": return Database.NameOf(db.Clayer);
                case "CELTYPE": return Database.NameOf(db.Celtype);
                case "TEXTSTYLE": return Database.NameOf(db.Textstyle);
                case "CELTSCALE": value = db.Celtscale; break;
                case "LTSCALE": value = db.Ltscale; break;
                default:
                    if (!systemVariables.TryGetValue(name, out value))
                        return null;
                    break;
            }
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }
    }
}
