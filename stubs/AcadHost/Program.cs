// Stand-in for the CAD host program. It loads the parts as the host's NETLOAD does, registers
// their commands and reads a plain command line from standard input. It draws nothing.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Autodesk.AutoCAD.Runtime;
using CoreApplication = Autodesk.AutoCAD.ApplicationServices.Core.Application;

namespace AcadHost
{
    internal static class Program
    {
        // The methods the corridor engine calls on a placed subassembly, in its order.
        private static readonly string[] SubassemblyCalls = { "GetLogicalNames", "GetInputParameters", "GetOutputParameters", "Draw" };

        private static readonly List<Assembly> parts = new List<Assembly>();
        private static readonly List<IExtensionApplication> applications = new List<IExtensionApplication>();
        private static readonly Dictionary<string, MethodInfo> commands = new Dictionary<string, MethodInfo>(StringComparer.OrdinalIgnoreCase);

        [STAThread]
        private static int Main(string[] args)
        {
            // The first argument that is not a part is the drawing to open.
            CoreApplication.DocumentManager.Open(args.FirstOrDefault(a => !a.EndsWith(".dll", StringComparison.OrdinalIgnoreCase)));
            foreach (string arg in args.Where(a => a.EndsWith(".dll", StringComparison.OrdinalIgnoreCase)))
                Load(Assembly.LoadFrom(arg));

            for (string line; (line = Prompt()) != null && !line.Equals("QUIT", StringComparison.OrdinalIgnoreCase); )
            {
                try
                {
                    Run(line);
                }
                catch (System.Exception e)
                {
                    for (System.Exception x = e; x != null; x = x.InnerException)
                        if (!(x is TargetInvocationException))
                            Console.WriteLine(x.GetType().FullName + ": " + x.Message);
                }
            }

            foreach (IExtensionApplication application in applications)
                application.Terminate();
            return 0;
        }

        private static string Prompt()
        {
            Console.Write("Command: ");
            string line = Console.ReadLine();
            return line == null ? null : line.Trim();
        }

        /// <summary>
        /// Creates each public IExtensionApplication class of the part and calls Initialize, then
        /// registers every method marked [CommandMethod].
        /// </summary>
        private static void Load(Assembly part)
        {
            parts.Add(part);
            foreach (Type type in part.GetTypes())
            {
                if (type.IsPublic && type.IsClass && !type.IsAbstract && typeof(IExtensionApplication).IsAssignableFrom(type))
                {
                    IExtensionApplication application = (IExtensionApplication)Activator.CreateInstance(type);
                    application.Initialize();
                    applications.Add(application);
                }
                foreach (MethodInfo method in type.GetMethods(BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.Static))
                    foreach (CommandMethodAttribute command in method.GetCustomAttributes(typeof(CommandMethodAttribute), false))
                        commands[command.GlobalName] = method;
            }
        }

        private static void Run(string line)
        {
            MethodInfo command;
            Type subassembly;
            string value;
            if (commands.TryGetValue(line, out command))
            {
                command.Invoke(command.IsStatic ? null : Activator.CreateInstance(command.DeclaringType), null);
                // A modeless dialog the command showed runs until it is closed.
                foreach (Form dialog in Application.OpenForms.Cast<Form>().ToList())
                    Application.Run(dialog);
            }
            else if ((subassembly = FindSubassembly(line)) != null)
                Place(subassembly);
            else if ((value = CoreApplication.GetSystemVariable(line)) != null)
                Console.WriteLine(line.ToUpperInvariant() + " = " + value);
            else
                Console.WriteLine("Unknown command");
        }

        private static Type FindSubassembly(string fullName)
        {
            return parts.Select(p => p.GetType(fullName, false, true)).FirstOrDefault(t => t != null && t.Namespace == "Subassembly");
        }

        /// <summary>
        /// Places a subassembly as the corridor engine does: creates the (internal) class and calls
        /// its four methods in order.
        /// </summary>
        private static void Place(Type subassembly)
        {
            object instance = Activator.CreateInstance(subassembly, true);
            foreach (string call in SubassemblyCalls)
                subassembly.GetMethod(call).Invoke(instance, null);
        }
    }
}
