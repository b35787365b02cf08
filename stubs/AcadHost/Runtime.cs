// Stand-in for the CAD host's Autodesk.AutoCAD.Runtime namespace: only the members the parts call.
using System;

namespace Autodesk.AutoCAD.Runtime
{
    /// <summary>
    /// Implemented by a part's application class; the host calls Initialize when it loads the
    /// part and Terminate when it exits.
    /// </summary>
    public interface IExtensionApplication
    {
        void Initialize();
        void Terminate();
    }

    /// <summary>
    /// Marks a method that the host registers as a command under GlobalName.
    /// </summary>
    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public sealed class CommandMethodAttribute : Attribute
    {
        public CommandMethodAttribute(string globalName)
        {
            GlobalName = globalName;
        }

        public string GlobalName { get; private set; }
    }

    /// <summary>
    /// What the host's API throws when it fails.
    /// </summary>
    public class Exception : System.Exception
    {
        public Exception(string message) : base(message)
        {
        }
    }
}
