/*
 * Wraps a subassembly proxy that is compiled at run time from a source template and then called
 * through reflection. The static constructor decides whether the proxy DLL beside this assembly
 * must be regenerated. When it must, the constructor compiles the DLL from the template. It then
 * loads the DLL, caches four method handles and creates one shared proxy instance. Every wrapper
 * instance forwards its calls to that single proxy object, so all instances share its state. Any
 * failure while building or loading surfaces as a type initialization failure on first use.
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
    internal class CPNSPavtType2Curb
    {
        /// <summary>
        /// Single proxy object created in InitializeMethods and shared by every wrapper instance.
        /// </summary>
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;

        static CPNSPavtType2Curb()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            // The DLL sits beside this assembly while the template sits beside the host
            // executable, so the two may be in different folders.
            string assemblyDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDllPath = Path.Combine(assemblyDirectory, "ce25624a2d49428eb3375ec0cde37430_Proxy.dll");
            string applicationDirectory = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(applicationDirectory, "ProxyDllTemplate.tpl");

            bool needsRebuild = false;
            if (!File.Exists(proxyDllPath))
            {
                needsRebuild = true;
            }
            else
            {
                DateTime proxyWriteTime = File.GetLastWriteTime(proxyDllPath);
                DateTime templateWriteTime = File.GetLastWriteTime(templatePath);
                // The proxy is rebuilt only when the template exists and was written after it.
                // Equal timestamps, or no template, keep the existing DLL.
                if (File.Exists(templatePath) && proxyWriteTime < templateWriteTime)
                    needsRebuild = true;
            }

            if (needsRebuild)
            {
                // When the DLL is missing, the template is read whether or not it exists, so a
                // missing template makes the initializer throw here.
                string template = File.ReadAllText(templatePath);
                // The three placeholders are replaced in order. A placeholder that is absent from
                // the template is simply left unmatched.
                string sourceCode = template.Replace("%SubassemblyClassName_Proxy%", "CPNSPavtType2Curb");
                sourceCode = sourceCode.Replace("%XamlFileName_Proxy%", "ce25624a2d49428eb3375ec0cde37430");
                sourceCode = sourceCode.Replace("%Version_Proxy%", "10.5.604.0");

                string[] references = new string[]
                {
                    "System.Windows.Forms.dll",
                    "Microsoft.CSharp.dll",
                    "System.dll"
                };

                // Only reached when rebuilding; removes the old DLL before the compiler writes a
                // new one to the same path.
                if (File.Exists(proxyDllPath))
                    File.Delete(proxyDllPath);

                CompileCodes(sourceCode, references, proxyDllPath);
            }

            // Runs with or without a rebuild, loading either the freshly compiled DLL or the
            // existing one.
            InitializeMethods(proxyDllPath);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the DLL's path, so the type initializer
            // fails with its cause.
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // Passing true makes GetType throw when the type is absent, and the catch below
                // wraps that exception.
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSPavtType2Curb", true);
                // Each lookup matches a public method by name alone, so overloads of any of these
                // names would make GetMethod throw AmbiguousMatchException.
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
            // The third argument requests debug information, and the output is written to
            // outputDLLPath as a file rather than kept in memory.
            CompilerParameters compilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            compilerParameters.GenerateExecutable = false;

            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults results = provider.CompileAssemblyFromSource(compilerParameters, sourceCodes);
                // Warnings alone do not fail the build. Only when errors exist are all diagnostics
                // joined, one per line, into the exception message.
                if (results.Errors.HasErrors)
                {
                    StringBuilder errorMessages = new StringBuilder();
                    foreach (CompilerError error in results.Errors)
                        errorMessages.AppendLine(error.ToString());
                    throw new ApplicationException("Failed to compile assembly from source!" + errorMessages.ToString());
                }
            }
        }

        public void Draw()
        {
            // Invokes the method on the shared proxy with no arguments and discards any return
            // value. Exceptions raised inside the proxy arrive wrapped in
            // TargetInvocationException.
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
        /// Holds no state of its own; all work goes through the static proxy, which is set up once
        /// per application domain.
        /// </summary>
        public CPNSPavtType2Curb()
        {
        }
    }
}
