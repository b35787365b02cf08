/*
 * Builds, loads and drives a helper assembly compiled at runtime, and the class forwards its four
 * public calls to that helper. On first use of the type, the static constructor looks for the
 * helper DLL beside the executing assembly and for the template beside the application executable.
 * It recompiles the helper from the template when the DLL is missing or older, then loads it by
 * reflection. One helper instance and its four method handles are static, so every instance of
 * this class shares them. A failure during this setup stops the type from initializing, and the
 * runtime reports it as a TypeInitializationException.
 */
using System;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Microsoft.CSharp;

namespace Subassembly
{
    internal class BUHOverlayWidening
    {
        #region Fields

        /// <summary>
        /// The single helper object that every forwarding call targets; it is set only after all
        /// reflection lookups have succeeded.
        /// </summary>
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;

        #endregion

        #region Constructors

        /// <summary>
        /// Runs once, before the first use of the type, so compiling and loading happen at most
        /// once per process start.
        /// </summary>
        static BUHOverlayWidening()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            string assemblyFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDllPath = Path.Combine(assemblyFolder, "e3cb784a7c4f4dacb404d0b96edfd885_Proxy.dll");
            string applicationFolder = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(applicationFolder, "ProxyDllTemplate.tpl");
            bool needsCompile = false;

            if (!File.Exists(proxyDllPath))
            {
                needsCompile = true;
            }
            else
            {
                DateTime proxyWriteTime = File.GetLastWriteTime(proxyDllPath);
                DateTime templateWriteTime = File.GetLastWriteTime(templatePath);
                // Rebuilds only when the template exists and was written after the helper; equal
                // timestamps, or no template, keep the existing helper.
                if (File.Exists(templatePath) && proxyWriteTime < templateWriteTime)
                {
                    needsCompile = true;
                }
            }

            if (needsCompile)
            {
                // With neither a helper DLL nor a template present, this read throws and the type
                // cannot initialize.
                string template = File.ReadAllText(templatePath);
                // Replace substitutes every occurrence of each placeholder; a placeholder absent
                // from the template leaves the text unchanged.
                string sourceCode = template.Replace("%SubassemblyClassName_Proxy%", "BUHOverlayWidening");
                sourceCode = sourceCode.Replace("%XamlFileName_Proxy%", "e3cb784a7c4f4dacb404d0b96edfd885");
                sourceCode = sourceCode.Replace("%Version_Proxy%", "10.5.604.0");

                string[] referencedAssemblies = new string[]
                {
                    "System.Windows.Forms.dll",
                    "Microsoft.CSharp.dll",
                    "System.dll"
                };

                // Removing the older helper first means that a failed compile does not leave that
                // older helper in place to be loaded on the next start.
                if (File.Exists(proxyDllPath))
                {
                    File.Delete(proxyDllPath);
                }

                CompileCodes(sourceCode, referencedAssemblies, proxyDllPath);
            }

            // Runs whether or not a compile happened, and always loads from the same path the
            // compile wrote to.
            InitializeMethods(proxyDllPath);
        }

        public BUHOverlayWidening()
        {
        }

        #endregion

        #region Private Methods

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the helper's path.
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // The true argument makes GetType throw when the type is missing, and the catch
                // below wraps that exception.
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BUHOverlayWidening", true);
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
                // Created only after all lookups, so the shared object exists only when no earlier
                // step threw.
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The final true asks for debug information in the compiled helper.
            CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;

            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
                // Only errors stop the build; warnings are joined into the message only when an
                // error also occurs.
                if (results.Errors.HasErrors)
                {
                    StringBuilder errors = new StringBuilder();
                    foreach (CompilerError error in results.Errors)
                    {
                        errors.AppendLine(error.ToString());
                    }
                    throw new ApplicationException("Failed to compile assembly from source!" + errors);
                }
            }
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Each forwarding method invokes the matching helper method with no arguments and discards
        /// its return value; exceptions raised inside the helper arrive wrapped in
        /// TargetInvocationException.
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

        #endregion
    }
}
