/*
 * Builds, when needed, and loads a proxy library at run time, then forwards calls to it through
 * reflection. The static constructor runs once. It decides whether to rebuild the library from a
 * text template, compiles it with the C# code provider if so, and then loads it. Loading caches
 * one proxy instance and four method handles in static fields. Every instance's public methods
 * invoke those shared handles on that one proxy object.
 */
using System;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.CSharp;

namespace Subassembly
{
    internal class CPNSSH3019E4LayersSERt
    {
        /// <summary>
        /// Shared by all instances and set only by InitializeMethods, so every wrapper call reaches
        /// the same proxy object.
        /// </summary>
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;

        static CPNSSH3019E4LayersSERt()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            // The library is looked for beside this assembly, but the template beside the running
            // executable; these can be different folders.
            string assemblyFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDllPath = Path.Combine(assemblyFolder, "02603e19445242c5b980af0293da7be9_Proxy.dll");
            string executableFolder = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(executableFolder, "ProxyDllTemplate.tpl");

            bool needsCompile = false;

            if (!File.Exists(proxyDllPath))
            {
                needsCompile = true;
            }
            else
            {
                if (File.Exists(templatePath))
                {
                    DateTime proxyWriteTime = File.GetLastWriteTime(proxyDllPath);
                    DateTime templateWriteTime = File.GetLastWriteTime(templatePath);
                    // A template edited after the last build triggers a rebuild; for example, a
                    // library written at 09:00 and a template saved at 10:00 gives proxyWriteTime
                    // < templateWriteTime.
                    if (proxyWriteTime < templateWriteTime)
                        needsCompile = true;
                }
                else
                {
                    // With a library present but no template, the library is loaded as it
                    // stands.
                }
            }

            if (needsCompile)
            {
                string template = File.ReadAllText(templatePath);
                // Each placeholder in the template is replaced everywhere it occurs, fixing the
                // class name, file name and version baked into the generated source.
                string sourceCode = template.Replace("%SubassemblyClassName_Proxy%", "CPNSSH3019E4LayersSERt");
                sourceCode = sourceCode.Replace("%XamlFileName_Proxy%", "02603e19445242c5b980af0293da7be9");
                sourceCode = sourceCode.Replace("%Version_Proxy%", "10.5.604.0");

                string[] references = new string[]
                {
                    "System.Windows.Forms.dll",
                    "Microsoft.CSharp.dll",
                    "System.dll"
                };

                // The old library is removed first so the compiler writes a fresh file at the same
                // path.
                if (File.Exists(proxyDllPath))
                    File.Delete(proxyDllPath);

                CompileCodes(sourceCode, references, proxyDllPath);
            }

            // Reached on both paths, so an existing up-to-date library is loaded without
            // compiling.
            InitializeMethods(proxyDllPath);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load failure is passed on here with the library's path, so the type initializer
            // fails with its cause.
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // The true argument makes a missing type throw instead of returning null; the
                // template must declare this namespace and class name after substitution.
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSSH3019E4LayersSERt", true);
                // GetMethod returns null when no public method has that name, and the matching
                // wrapper would then fail only when called.
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information in the assembly written to
            // outputDLLPath.
            CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            // Produces a library rather than an executable.
            parameters.GenerateExecutable = false;

            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    // Every compiler error is joined one per line into the exception message.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }

        public void Draw()
        {
            // The wrappers pass no arguments and discard whatever the proxy method returns.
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

        /// <summary>
        /// Holds no state of its own; creating an instance first triggers the static constructor if
        /// it has not yet run.
        /// </summary>
        public CPNSSH3019E4LayersSERt()
        {
        }
    }
}
