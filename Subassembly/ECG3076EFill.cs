/*
 * Builds a proxy DLL from a template file when needed, then loads it and forwards calls to it by
 * reflection. The static constructor rebuilds the DLL if it is absent or older than the template,
 * filling three placeholders in the template source. It then caches four MethodInfo objects and
 * one proxy instance in static fields. Every instance of this class shares that proxy and discards
 * whatever the forwarded methods return.
 */
using System;
using System.Reflection;

namespace Subassembly
{
    /// <summary>
    /// A proxy class to load subassembly from an assembly.
    /// </summary>
    internal class ECG3076EFill
    {
        //You can only load the subassembly with the specified assembly proxy to avoid version incompatibility.
        private static object _subassemblyProxy = null;
        /// <summary>
        /// GetMethod yields null for any name the proxy type does not declare.
        /// </summary>
        private static MethodInfo _DrawMethod = null, _GetLogicalNamesMethod = null, _GetInputParametersMethod = null, _GetOutputParametersMethod = null;
        static ECG3076EFill()
        {
            // The DLL sits beside this assembly, while the template is looked up beside the host
            // executable, so the two folders can differ.
            string dir = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDllFile = System.IO.Path.Combine(dir, "be3e87aa1eca4808849a8b983291c2c7_Proxy.dll");

            string proxyTemplateFile = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath), "ProxyDllTemplate.tpl");
            bool needToCreateProxyDll = false;
            if (!System.IO.File.Exists(proxyDllFile))
            {
                needToCreateProxyDll = true;
            }
            else if(System.IO.File.Exists(proxyTemplateFile))
            {
                //Need to re-create proxy DLL when the proxy template file has been changed.
                var dtDll = System.IO.File.GetLastWriteTime(proxyDllFile);
                var dtTemplate = System.IO.File.GetLastWriteTime(proxyTemplateFile);
                // A template saved after the DLL was built makes dtDll earlier, so the DLL is
                // rebuilt; without a template, an existing DLL is used as is.
                if(dtDll<dtTemplate)
                    needToCreateProxyDll = true;
            }
            if (needToCreateProxyDll)
            {
                //Construct compiling source codes from template file.
                string sourceCodes = System.IO.File.ReadAllText(proxyTemplateFile);
                sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "ECG3076EFill");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "be3e87aa1eca4808849a8b983291c2c7");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                string[] references ={ "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
                // Deletes the outdated DLL so the compiler writes a new file at the same path.
                if(System.IO.File.Exists(proxyDllFile))
                    System.IO.File.Delete(proxyDllFile);
                CompileCodes(sourceCodes, references, proxyDllFile);
            }
            // Any exception in this constructor reaches callers as a TypeInitializationException
            // on first use of the class.
            InitializeMethods(proxyDllFile);
        }
        private static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly assy = Assembly.LoadFrom(dllFile);
                // The true argument makes a missing type throw, which is wrapped below together
                // with the DLL path.
                Type type = assy.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ECG3076EFill", true);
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
        private static void CompileCodes(string sourceCodes,string[] assembliesReferenced,string outputDLLPath)
        {
            // The third argument requests debug information, and GenerateExecutable false makes
            // the output a library.
            System.CodeDom.Compiler.CompilerParameters parameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider compiler = new Microsoft.CSharp.CSharpCodeProvider())
            {
                var compile_res = compiler.CompileAssemblyFromSource(parameters, sourceCodes);
                if (compile_res.Errors.HasErrors)
                {
                    // Each compiler error follows the message on its own line.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compile_res.Errors)));
                }
            }
        }
        public void Draw()
        {
            // Called with no arguments on the shared proxy instance, and the result is dropped.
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
