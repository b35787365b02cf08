/*
 * Builds a proxy assembly from a text template, loads it and forwards calls to it by reflection.
 * The static constructor runs once, before first use of the class: it recompiles the proxy DLL
 * when it is missing or older than the template, then loads it, caching four methods and one proxy
 * instance. The public instance methods invoke those cached methods on that single static object,
 * so every instance of this class shares one proxy.
 */
using System;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;
using System.Text;
using Microsoft.CSharp;

namespace Subassembly
{
    internal class BRATEVAN3018E3LanePGLLeft
    {
        /// <summary>
        /// Shared by all instances of this class; assigned only in InitializeMethods.
        /// </summary>
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;

        static BRATEVAN3018E3LanePGLLeft()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            // The proxy DLL sits beside this assembly, while the template sits beside the host
            // executable, so the two paths can point to different directories.
            string assemblyDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDll = Path.Combine(assemblyDir, "b2fae9bef5894beab655a2a563af355c_Proxy.dll");
            string executableDir = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string templateFile = Path.Combine(executableDir, "ProxyDllTemplate.tpl");

            bool needsCompile = false;
            if (!File.Exists(proxyDll))
            {
                needsCompile = true;
            }
            else
            {
                // When the proxy exists but the template does not, the existing proxy is loaded
                // as it stands.
                if (File.Exists(templateFile))
                {
                    DateTime proxyTime = File.GetLastWriteTime(proxyDll);
                    DateTime templateTime = File.GetLastWriteTime(templateFile);
                    // A proxy last written before the template was edited is rebuilt; equal
                    // timestamps keep the existing proxy.
                    if (proxyTime < templateTime)
                        needsCompile = true;
                }
            }

            if (needsCompile)
            {
                string template = File.ReadAllText(templateFile);
                // Replace swaps every occurrence of each placeholder, not just the first.
                string source = template.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3018E3LanePGLLeft");
                source = source.Replace("%XamlFileName_Proxy%", "b2fae9bef5894beab655a2a563af355c");
                source = source.Replace("%Version_Proxy%", "10.5.604.0");
                string[] references = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
                // The old proxy is removed first, so if compilation fails no proxy file is left
                // behind.
                if (File.Exists(proxyDll))
                    File.Delete(proxyDll);
                CompileCodes(source, references, proxyDll);
            }
            // Reached after a fresh compile, when the existing proxy is at least as new as the
            // template, or when there is no template.
            InitializeMethods(proxyDll);
        }

        /// <summary>
        /// GetType with true throws when the type is absent, but GetMethod returns null for a
        /// missing name, which shows up only when a wrapper calls Invoke. Because this runs inside
        /// the static constructor, the wrapped ApplicationException reaches callers as a
        /// TypeInitializationException.
        /// </summary>
        private static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3018E3LanePGLLeft", true);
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

        /// <summary>
        /// The third CompilerParameters argument asks for debug information; warnings alone do not
        /// throw, and every error is appended to the message.
        /// </summary>
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    StringBuilder errors = new StringBuilder();
                    foreach (CompilerError error in results.Errors)
                        errors.AppendLine(error.ToString());
                    throw new ApplicationException("Failed to compile assembly from source!" + errors.ToString());
                }
            }
        }

        /// <summary>
        /// Passing null as the argument list means the proxy method must take no parameters; its
        /// return value is discarded, and exceptions it throws arrive wrapped in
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

        /// <summary>
        /// All setup happens in the static constructor, which finishes before the first instance is
        /// created.
        /// </summary>
        public BRATEVAN3018E3LanePGLLeft()
        {
        }
    }
}
