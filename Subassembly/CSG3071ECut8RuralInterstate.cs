/*
 * Wraps a class that is compiled at run time from a text template and reached only through
 * reflection. The static initializer decides whether the cached library beside this assembly must
 * be rebuilt, compiles it from the template beside the running executable when needed, then loads
 * it, looks up four methods and creates one shared instance. Each public method forwards to the
 * matching method on that shared instance, so every instance of this class drives the same proxy
 * object. All of this runs once, before the class is first used.
 */
using System;
using System.Reflection;
using System.IO;
using System.Windows.Forms;
using System.CodeDom.Compiler;
using Microsoft.CSharp;

namespace Subassembly
{
    internal class CSG3071ECut8RuralInterstate
    {
        /// <summary>
        /// The single proxy object that every public method calls; it is set only by
        /// InitializeMethods.
        /// </summary>
        private static object _subassemblyProxy;

        /// <summary>
        /// Method handles are found by name on the loaded type; a name that is not found leaves its
        /// handle null.
        /// </summary>
        private static MethodInfo _DrawMethod;

        private static MethodInfo _GetLogicalNamesMethod;

        private static MethodInfo _GetInputParametersMethod;

        private static MethodInfo _GetOutputParametersMethod;

        static CSG3071ECut8RuralInterstate()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;
            string assemblyDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string dllFile = Path.Combine(assemblyDir, "8e158143ff2747499b3d032a2512461d_Proxy.dll");
            string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
            string templateFile = Path.Combine(executableDir, "ProxyDllTemplate.tpl");
            // A rebuild is needed when the library is absent, or when it is older than the
            // template, for example a library written before the template was last saved.
            bool needRebuild = false;
            if (!File.Exists(dllFile))
            {
                needRebuild = true;
            }
            else if (File.Exists(templateFile))
            {
                DateTime dllWriteTime = File.GetLastWriteTime(dllFile);
                DateTime templateWriteTime = File.GetLastWriteTime(templateFile);
                if (dllWriteTime < templateWriteTime)
                {
                    needRebuild = true;
                }
            }
            else
            {
                // If the cached library exists but the template is missing, the cached library is
                // loaded as it stands.
            }
            if (needRebuild)
            {
                string template = File.ReadAllText(templateFile);
                // The three placeholders in the template are replaced with this class's name, a
                // file stem and a version string, giving the source to compile.
                string sourceCodes = template.Replace("%SubassemblyClassName_Proxy%", "CSG3071ECut8RuralInterstate")
                   .Replace("%XamlFileName_Proxy%", "8e158143ff2747499b3d032a2512461d")
                   .Replace("%Version_Proxy%", "10.5.604.0");
                string[] assembliesReferenced = new string[]
                {
                   "System.Windows.Forms.dll",
                   "Microsoft.CSharp.dll",
                   "System.dll"
                };
                // Any existing library is removed first so that the compiler writes a fresh file
                // to the same path.
                if (File.Exists(dllFile)) File.Delete(dllFile);
                CompileCodes(sourceCodes, assembliesReferenced, dllFile);
            }
            // Runs whether or not a rebuild happened, so loading always uses the file at dllFile.
            InitializeMethods(dllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the library's path, so the type
            // initializer fails with its cause.
            try
            {
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // throwOnError makes a missing type raise here, inside the try, rather than return
                // null.
                Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CSG3071ECut8RuralInterstate", throwOnError: true);
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // Builds a library rather than an executable, with debug information, referencing only
            // the three listed assemblies.
            CompilerParameters compilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, includeDebugInformation: true);
            compilerParameters.GenerateExecutable = false;
            using (CSharpCodeProvider cSharpCodeProvider = new CSharpCodeProvider())
            {
                CompilerResults compilerResults = cSharpCodeProvider.CompileAssemblyFromSource(compilerParameters, sourceCodes);
                // Compiler errors are joined one per line into the exception message; warnings
                // alone do not stop the build.
                if (compilerResults.Errors.HasErrors)
                {
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compilerResults.Errors)));
                }
            }
        }

        /// <summary>
        /// Calls the proxy's Draw with no arguments and drops any return value; an exception thrown
        /// by the proxy arrives wrapped in a TargetInvocationException.
        /// </summary>
        public void Draw()
        {
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        public void GetLogicalNames()
        {
            _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
        }

        public void GetOutputParameters()
        {
            _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
        }

        public void GetInputParameters()
        {
            _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
        }
    }
}
