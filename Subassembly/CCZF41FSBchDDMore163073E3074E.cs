/*
 * Builds or reuses a compiled proxy DLL beside the executing assembly, loads it, and forwards
 * calls to one proxy object through reflection. The static constructor checks file times to decide
 * whether to compile, fills a template read from the application's executable folder, compiles it
 * with the C# CodeDOM provider, and then looks up the proxy type and four methods. All state is
 * static, so every instance of this class shares the same proxy object and method handles. Any
 * exception in the static constructor leaves the type unusable for the rest of the process.
 */
namespace Subassembly
{
    using System;
    using System.IO;
    using System.Reflection;
    using System.CodeDom.Compiler;
    using System.Windows.Forms;
    
    class CCZF41FSBchDDMore163073E3074E
    {
        /// <summary>
        /// Created once in InitializeMethods and shared by every instance; each public method
        /// invokes its cached method on this object.
        /// </summary>
        private static object _subassemblyProxy;
        /// <summary>
        /// These method handles are set by InitializeMethods, which finishes before any instance
        /// method can run.
        /// </summary>
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;
        static CCZF41FSBchDDMore163073E3074E()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;
            
            //Check whether the proxy file needs to be recompiled
            string assemblyLocation = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // The DLL sits beside the executing assembly, but the template is read from the
            // application's executable folder, and these folders may differ.
            string outputDLLPath = Path.Combine(assemblyLocation, "d078edb369c5493db22b9a87dce1180e_Proxy.dll");
            
            string proxyTemplatePathLocal = Path.GetDirectoryName(Application.ExecutablePath);
            string proxyTemplateFileLocal = Path.Combine(proxyTemplatePathLocal, "ProxyDllTemplate.tpl");
            bool needCompile = false;
            // Compiles when the DLL is missing, or when the template exists and was written later
            // than the DLL. If the DLL exists but the template does not, the DLL is loaded as it
            // stands.
            if (!File.Exists(outputDLLPath))
                needCompile = true;
            else
            {
                if (File.Exists(proxyTemplateFileLocal))
                {
                    DateTime outputDLLWriteTime = File.GetLastWriteTime(outputDLLPath);
                    DateTime proxyTemplateFileWriteTime = File.GetLastWriteTime(proxyTemplateFileLocal);
                    if (outputDLLWriteTime < proxyTemplateFileWriteTime)
                        needCompile = true;
                }
            }
            
            if (needCompile)
            {
                // When neither the DLL nor the template exists, this read throws and the static
                // constructor fails.
                string templateStr = File.ReadAllText(proxyTemplateFileLocal);
                // The class-name placeholder takes this class's own name, which InitializeMethods
                // then looks up inside the namespace the template supplies.
                string sourceCodes = templateStr.Replace("%SubassemblyClassName_Proxy%", "CCZF41FSBchDDMore163073E3074E");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "d078edb369c5493db22b9a87dce1180e");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
                string[] assembliesReferenced = new string[]{"System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll"};
                
                //Compile the proxy class
                if (File.Exists(outputDLLPath))
                    File.Delete(outputDLLPath);
                
                CompileCodes(sourceCodes, assembliesReferenced, outputDLLPath);
            }

            // Runs whether or not a compile happened.
            InitializeMethods(outputDLLPath);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the DLL's path, so the type initializer
            // fails with its cause.
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // Passing true makes GetType throw when the type is absent, so the catch reports
                // it instead of returning null.
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CCZF41FSBchDDMore163073E3074E", true);
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");

                //If you need to use the constructor with parameters, you can pass in the parameters
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch(Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }
        
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information; the assembly is written to
            // outputDLLPath.
            CompilerParameters paras = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            // Produces a class library rather than an executable.
            paras.GenerateExecutable = false;
            
            using (Microsoft.CSharp.CSharpCodeProvider csCompiler = new Microsoft.CSharp.CSharpCodeProvider())
            {
                CompilerResults compileResult = csCompiler.CompileAssemblyFromSource(paras, sourceCodes);

                if (compileResult.Errors.HasErrors)
                {
                    // Each CompilerError is turned into text and joined with newlines, directly
                    // after the message.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compileResult.Errors)));
                }
            }
        }
        
        /// <summary>
        /// Invoke passes no arguments and ignores any return value; an exception thrown by the
        /// proxy arrives wrapped in TargetInvocationException.
        /// </summary>
        public void Draw()
        {
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }
        
        /// <summary>
        /// Forwards to the proxy in the same way as Draw.
        /// </summary>
        public void GetLogicalNames()
        {
            _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
        }
        
        /// <summary>
        /// Forwards to the proxy with no arguments.
        /// </summary>
        public void GetOutputParameters()
        {
            _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
        }
                
        /// <summary>
        /// Forwards to the proxy with no arguments.
        /// </summary>
        public void GetInputParameters()
        {
            _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
        }
    }
}
