using System;
using System.Windows.Forms;
using System.Reflection;
using System.Reflection.Emit;
using System.IO;

namespace Subassembly
{
    internal class CPNSSH3018E4LayersCurbed
    {
        static object _subassemblyProxy = null;
        static MethodInfo _DrawMethod = null;
        static MethodInfo _GetLogicalNamesMethod = null; 
        static MethodInfo _GetInputParametersMethod = null;
        static MethodInfo _GetOutputParametersMethod = null;

        static CPNSSH3018E4LayersCurbed()
        {
            // The library sits beside this assembly, while the template is looked up beside the
            // host executable, which may be a different folder.
            string executingDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string assemblyDLLFile = Path.Combine(executingDirectory, "2660aead31f4424d852e2d28bc9a7ffd_Proxy.dll");

            string applicationPath = Path.GetDirectoryName(Application.ExecutablePath);            
            string proxyDLLTemplatePath = Path.Combine(applicationPath, "ProxyDllTemplate.tpl");

            bool compileProxyDLL = false;
            // A missing library always triggers compilation; this reads the template, which must
            // then exist. A library with no template is loaded as it stands.
            if (!File.Exists(assemblyDLLFile))
                compileProxyDLL = true;
            else if (File.Exists(proxyDLLTemplatePath))
            {
                DateTime assemblyLastTime = File.GetLastWriteTime(assemblyDLLFile);
                DateTime proxyTemplateLastTime = File.GetLastWriteTime(proxyDLLTemplatePath);
                // The library is rebuilt only when the template was written after it, so an edited
                // template takes effect on the next load.
                if (assemblyLastTime < proxyTemplateLastTime)
                    compileProxyDLL = true;
            }

            if (compileProxyDLL)
            {
                // Generate sourceCodes for Proxy class
                string proxySourceCodesTemplate = File.ReadAllText(proxyDLLTemplatePath);
                // These placeholders are filled in by literal text replacement; any placeholder
                // not listed stays in the source as written.
                string sourceCodes = proxySourceCodesTemplate.Replace("%SubassemblyClassName_Proxy%", "CPNSSH3018E4LayersCurbed");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "2660aead31f4424d852e2d28bc9a7ffd");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                string winFormsDLLFile = "System.Windows.Forms.dll";
                string microsoftCSharpDLLFile = "Microsoft.CSharp.dll";
                string systemDLLFile = "System.dll";
                string[] assembliesReferenced = new string[3]{winFormsDLLFile, microsoftCSharpDLLFile, systemDLLFile};

                // The old file is deleted first so that a failed compile leaves no library to
                // load.
                if(File.Exists(assemblyDLLFile))
                    File.Delete(assemblyDLLFile);
                CompileCodes(sourceCodes, assembliesReferenced, assemblyDLLFile);
            }

            InitializeMethods(assemblyDLLFile);
        }

        static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the library's path, so the type
            // initializer fails with its cause.
            try
            {
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw, which the catch below passes on.
                Type proxyClass = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSSH3018E4LayersCurbed", true);
                _DrawMethod = proxyClass.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyClass.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyClass.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyClass.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(proxyClass);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        /// <summary>
        /// Compile the source codes to a dll file.
        /// </summary>
        /// <param name="sourceCodes">The source codes</param>
        /// <param name="assembliesReferenced">The referenced assemblies</param>
        /// <param name="outputDLLPath">The output dll file</param>
        static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument requests debug information; output goes to the given path.
            System.CodeDom.Compiler.CompilerParameters parms = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parms.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider csc = new Microsoft.CSharp.CSharpCodeProvider())
            {
                var compileRes = csc.CompileAssemblyFromSource(parms, sourceCodes);
                if (compileRes.Errors.HasErrors)
                {
                    // This exception escapes the static constructor, so the type fails to
                    // initialise.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compileRes.Errors)));
                }
            }
        }

        public void Draw()
        {
            // The shared instance is created once per process and used by every instance of this
            // class.
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        /// Get the logical names which needs to be visualized on corridor section view
        public void GetLogicalNames()
        {
            _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
        }

        /// Get the output parameters
        public void GetOutputParameters()
        {
            _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
        }

        /// Get the input parameters
        public void GetInputParameters()
        {
            _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
        }
    }
}
