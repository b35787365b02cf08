/*
 * Builds a proxy library from a text template once per process, loads it by reflection, and
 * forwards four parameterless calls to one shared instance of it. The static constructor compiles
 * the library when it is absent or older than the template. Compiling replaces three placeholders
 * in the template, runs the C# code provider and writes the result beside this assembly.
 * InitializeMethods then resolves the four methods and creates the instance that every wrapper
 * method uses.
 */
using System;
using System.IO;
using System.CodeDom.Compiler;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.CSharp;

namespace Subassembly
{
    internal class DALBETIACurbType2
    {
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;

        /// <summary>
        /// Runs once before first use. An exception here surfaces as a TypeInitializationException
        /// and leaves the type unusable for the rest of the process.
        /// </summary>
        static DALBETIACurbType2()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            string assemblyDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDllPath = Path.Combine(assemblyDirectory, "8b2a59acb51e4353ae2c8713b4bd6b88_Proxy.dll");
            // The template is looked up beside the host executable, which can be a different
            // folder from the library's.
            string applicationDirectory = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(applicationDirectory, "ProxyDllTemplate.tpl");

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
                    // A library written before the template was last saved compares as earlier, so
                    // it is rebuilt from the newer template.
                    if (proxyWriteTime < templateWriteTime)
                        needsCompile = true;
                }
                else
                {
                    // With an existing library but no template there is nothing to rebuild from,
                    // so the library is loaded as it stands.
                }
            }

            if (needsCompile)
            {
                // Also reached when both the library and the template are missing. Reading then
                // throws, and type initialization fails.
                string template = File.ReadAllText(templatePath);
                string sourceCode = template.Replace("%SubassemblyClassName_Proxy%", "DALBETIACurbType2");
                sourceCode = sourceCode.Replace("%XamlFileName_Proxy%", "8b2a59acb51e4353ae2c8713b4bd6b88");
                sourceCode = sourceCode.Replace("%Version_Proxy%", "10.5.604.0");
                string[] references = new string[]
                {
                    "System.Windows.Forms.dll",
                    "Microsoft.CSharp.dll",
                    "System.dll"
                };
                // Deleting first means a failed compile leaves no library behind, so the next
                // process start tries again instead of loading the old file.
                if (File.Exists(proxyDllPath))
                    File.Delete(proxyDllPath);
                CompileCodes(sourceCode, references, proxyDllPath);
            }

            InitializeMethods(proxyDllPath);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the library's path.
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw instead of returning null, and the catch
                // below wraps that exception.
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.DALBETIACurbType2", true);
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
                // The proxy type needs a public parameterless constructor, and this single
                // instance serves all callers.
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information; the assembly is written as the file
            // at outputDLLPath, which the timestamp check relies on.
            CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    // The text of each compiler error is joined with newlines and appended
                    // directly after the message.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }

        public void Draw()
        {
            // Passing null arguments requires the proxy method to take no parameters, and any
            // return value is dropped.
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
