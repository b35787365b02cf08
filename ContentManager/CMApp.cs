/*
 * Registers the C3DContentManager command with AutoCAD, which creates a CMDialog and shows it as a
 * modeless window; the Initialize and Terminate hooks do nothing.
 */
using System.Data.OleDb;
using System.Windows.Forms;
using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Runtime;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Windows;

namespace ContentManager
{
    public class CMApp : Autodesk.AutoCAD.Runtime.IExtensionApplication
    {
        //Required by the interface
        public void Initialize()
        {

        }

        //Required by the interface
        public void Terminate()
        {

        }

		//Used todisplay the Modeless Form
		[Autodesk.AutoCAD.Runtime.CommandMethod("C3DContentManager")]
		public void ContentManager_Run()
		{
			// Each run of the command builds a new dialog instance, and none is kept in a field.
			CMDialog frmCurrent = new CMDialog();
			// Modeless, so this call returns at once and the user can keep working in the drawing
			// while the dialog stays open.
			Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(null,frmCurrent,false);
		}

    }
}
