/*
 * Implements AutoCAD's extension-application interface with empty load and unload hooks.
 */
using Autodesk.AutoCAD.Runtime;

namespace TorlaRix.TorlaRix
{
    public class ReportApp : IExtensionApplication
    {
        public void Initialize() { }
        public void Terminate() { }
    }
}
