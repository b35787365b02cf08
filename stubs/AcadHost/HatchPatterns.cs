// Stand-in for the CAD host's Autodesk.AutoCAD.Windows.Data.HatchPatterns: the names of the
// patterns in the acad.pat file beside the host.
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace Autodesk.AutoCAD.Windows.Data
{
    public sealed class HatchPatterns
    {
        private static readonly HatchPatterns instance = new HatchPatterns();

        private readonly List<string> allPatterns;

        private HatchPatterns()
        {
            // Each line that starts with '*' opens a pattern: its name runs up to the first comma.
            string file = Path.Combine(Path.GetDirectoryName(typeof(HatchPatterns).Assembly.Location), "acad.pat");
            allPatterns = File.ReadLines(file).Where(l => l.StartsWith("*")).Select(l => l.Substring(1).Split(',')[0].Trim()).ToList();
        }

        public static HatchPatterns Instance { get { return instance; } }

        public IList<string> AllPatterns { get { return allPatterns; } }
    }
}
