// Stand-in for the CAD host's Autodesk.AutoCAD.EditorInput and Geometry namespaces: the command
// line of the host, on the console. Only the members the parts call.
using System;
using System.Globalization;
using System.Linq;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Geometry;

namespace Autodesk.AutoCAD.EditorInput
{
    public enum PromptStatus
    {
        OK,
        Cancel,
    }

    public class PromptOptions
    {
        internal PromptOptions(string message)
        {
            Message = message;
        }

        public string Message { get; set; }
    }

    public class PromptPointOptions : PromptOptions
    {
        public PromptPointOptions(string message) : base(message)
        {
        }
    }

    public class PromptStringOptions : PromptOptions
    {
        public PromptStringOptions(string message) : base(message)
        {
        }

        public bool AllowSpaces { get; set; }
    }

    public class PromptResult
    {
        internal PromptResult(PromptStatus status, string stringResult)
        {
            Status = status;
            StringResult = stringResult;
        }

        public PromptStatus Status { get; private set; }

        public string StringResult { get; private set; }
    }

    public class PromptPointResult : PromptResult
    {
        internal PromptPointResult(PromptStatus status, Point3d value) : base(status, "")
        {
            Value = value;
        }

        public Point3d Value { get; private set; }
    }

    /// <summary>
    /// Writes to the console and reads answers to its prompts from standard input, one a line.
    /// </summary>
    public class Editor
    {
        private ViewTableRecord currentView = new ViewTableRecord();

        public void WriteMessage(string message, params object[] parameter)
        {
            Console.Write(string.Format(message, parameter));
        }

        public ViewTableRecord GetCurrentView()
        {
            return currentView;
        }

        public void SetCurrentView(ViewTableRecord value)
        {
            currentView = value;
        }

        /// <summary>
        /// A point is answered "x,y" or "x,y,z"; any other answer cancels.
        /// </summary>
        public PromptPointResult GetPoint(PromptPointOptions options)
        {
            // Any answer that is not two or three numbers gives Cancel, where AutoCAD rejects the
            // input and asks again.
            Console.Write(options.Message);
            string[] answer = (Console.ReadLine() ?? "").Split(',');
            double[] xyz = new double[3];
            bool ok = answer.Length >= 2 && answer.Length <= 3
                && answer.Select((a, i) => double.TryParse(a, NumberStyles.Float, CultureInfo.InvariantCulture, out xyz[i])).All(parsed => parsed);
            return ok ? new PromptPointResult(PromptStatus.OK, new Point3d(xyz[0], xyz[1], xyz[2])) : new PromptPointResult(PromptStatus.Cancel, new Point3d());
        }

        /// <summary>
        /// AllowSpaces is ignored here: the whole line is returned, spaces included, whereas
        /// AutoCAD ends the input at a space when AllowSpaces is false.
        /// </summary>
        public PromptResult GetString(PromptStringOptions options)
        {
            Console.Write(options.Message);
            string answer = Console.ReadLine();
            return answer == null ? new PromptResult(PromptStatus.Cancel, "") : new PromptResult(PromptStatus.OK, answer);
        }
    }
}

namespace Autodesk.AutoCAD.Geometry
{
    public struct Point3d
    {
        public Point3d(double x, double y, double z)
        {
            X = x;
            Y = y;
            Z = z;
        }

        public double X { get; private set; }

        public double Y { get; private set; }

        public double Z { get; private set; }
    }
}
