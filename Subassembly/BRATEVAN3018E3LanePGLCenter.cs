using System;
using System.Reflection;
using System.IO;
using System.Windows.Forms;
using Microsoft.CSharp;
using System.CodeDom.Compiler;

namespace Subassembly
{
    /// <summary>
    /// This subassembly proxy class is used to load the actural subassembly class from
    /// a dll file which is compiled from a code template at runtime.
    /// When we start to load this subassembly proxy class, it will call a static constructor 
    /// to load the actural subassembly class. 
    /// It has a different namespace Subassembly, the actural subassembly class's namespace is Autodesk.SubassemblyComposer.CivilRuntime
    /// </summary>
    class BRATEVAN3018E3LanePGLCenter
    {
        static object _subassemblyProxy = null;

        static MethodInfo _DrawMethod = null;
        static MethodInfo _GetLogicalNamesMethod = null;
        static MethodInfo _GetInputParametersMethod = null;
        static MethodInfo _GetOutputParametersMethod = null;

        /// <summary>
        /// The static constructor of the subassembly proxy class
        /// It checks whether we need to compile the actural subassembly class from the code template, and then
        /// We initialize all methods of this class.
        /// The DLL file is named a2d86ed885b043a09916cc6752a7f7bf_Proxy.dll and its path is the same as 
        /// the path of the current executing DLL file.
        /// The DLL file is recompiled when it is missing or older than the template file.
        /// If the DLL file exists but the template file is missing, the DLL file is loaded as it is.
        /// </summary>
        static BRATEVAN3018E3LanePGLCenter()
        {
            string executingPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string dllFile = Path.Combine(executingPath, "a2d86ed885b043a09916cc6752a7f7bf_Proxy.dll");

            // The template is looked up beside the host executable, while the library sits beside
            // this assembly, so the two folders can differ.
            string applicationDir = Path.GetDirectoryName(Application.ExecutablePath);
            string templateFile = Path.Combine(applicationDir, "ProxyDllTemplate.tpl");

            bool needCompile = false;

            // Decision table: no library means compile from the template; a library older than its
            // template means recompile; anything else, a library with no template included,
            // reuses the library as it is.
            if (!File.Exists(dllFile))
                needCompile = true;
            else
            {
                if (File.Exists(templateFile))
                {
                    DateTime dtDll = File.GetLastWriteTime(dllFile);
                    DateTime dtTemplate = File.GetLastWriteTime(templateFile);

                    // Rebuild only when the template was written after the library; equal
                    // timestamps keep the existing library.
                    if (dtDll < dtTemplate)
                        needCompile = true;                    
                }
            }

            if (needCompile)
            {
                // Each placeholder must appear in the template exactly as written here; an
                // unmatched one stays in the source and is likely to fail compilation.
                string subassemblyCodes = File.ReadAllText(templateFile);
                subassemblyCodes = subassemblyCodes.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3018E3LanePGLCenter");
                subassemblyCodes = subassemblyCodes.Replace("%XamlFileName_Proxy%", "a2d86ed885b043a09916cc6752a7f7bf");
                subassemblyCodes = subassemblyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                string windowFormDll = "System.Windows.Forms.dll";
                string cSharpDll = "Microsoft.CSharp.dll";
                string systemDll = "System.dll";
                string[] assemblies = new string[] { windowFormDll, cSharpDll, systemDll };

                // Deleting first means a failed compile leaves no library, so the next load tries
                // to compile again instead of reusing a stale file.
                if (File.Exists(dllFile)) File.Delete(dllFile);
                CompileCodes(subassemblyCodes, assemblies, dllFile);
            }
            
            InitializeMethods(dllFile);
        }

        /// <summary>
        /// This method will load methods from the actural subassembly class in the DLL file
        /// We can find all method information and construct a subassembly class object for calling
        /// the methods in the actural subassembly class with this subassembly proxy class instance.
        /// </summary>
        /// <param name="dllFile"></param>
        private static void InitializeMethods(string dllFile)
        {
            // Any load failure is passed on with the library's path, so the type initializer fails
            // with its cause.
            try
            {
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // The name must match the class the template produces after substitution; passing
                // true makes a missing type throw, which the catch below passes on.
                Type proxyClass = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3018E3LanePGLCenter", true);

                _DrawMethod = proxyClass.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyClass.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyClass.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyClass.GetMethod("GetOutputParameters");

                _subassemblyProxy = Activator.CreateInstance(proxyClass);
            }
            catch (Exception e) { throw new ApplicationException("Failed to load the proxy from " + dllFile, e); }
        }

        /// <summary>
        /// This method will call the CSharpCodeProvider and call CompileAssemblyFromSource method
        /// to generate the dll file with sourceCodes.
        /// </summary>
        /// <param name="sourceCodes"></param>
        /// <param name="assembliesReferenced"></param>
        /// <param name="outputDLLPath"></param>
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information along with the output file.
            CompilerParameters objCompilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            objCompilerParameters.GenerateExecutable = false;

            using (CSharpCodeProvider objCSharpCodeProvider = new CSharpCodeProvider())
            {
                CompilerResults cr = objCSharpCodeProvider.CompileAssemblyFromSource(objCompilerParameters, sourceCodes);

                // On errors the exception escapes the static constructor, so this type cannot be
                // used again for the lifetime of the process.
                if (cr.Errors.HasErrors)
                {
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }

        /// <summary>
        /// Each call forwards to the shared instance created during static initialization; with no
        /// arguments it fits only parameterless target methods, and any return value is discarded.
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
