/*
 * Builds, loads and forwards calls to a proxy assembly that is compiled at run time from a text
 * template. The static constructor decides whether the proxy DLL must be rebuilt, then
 * `CompileCodes` writes it and `InitializeMethods` loads it. `InitializeMethods` also caches four
 * reflected methods and one shared proxy instance. The public instance methods then pass each call
 * to that shared instance.
 */
#pragma warning disable 1591 
namespace Subassembly
{
    internal class BRPSH3018EPGLRight
    {
        /// <summary>
        /// One proxy object serves every instance of this class, and the static constructor sets it
        /// exactly once.
        /// </summary>
        private static object _subassemblyProxy;
        /// <summary>
        /// These stay null until `InitializeMethods` finds them. `GetMethod` returns null when no
        /// public method has that name.
        /// </summary>
        private static System.Reflection.MethodInfo _DrawMethod;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod;
        private static System.Reflection.MethodInfo _GetInputParametersMethod;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod;

        /// <summary>
        /// The CLR runs this once, before the class is first used. If it throws, every later use of
        /// the class fails with a `TypeInitializationException`.
        /// </summary>
        static BRPSH3018EPGLRight()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;
            
            //************************ CREATES PROXY DLL START ************************
            // Creates proxy DLL file
            string subassemblyPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // The proxy DLL is kept beside this assembly, while the template is looked up beside
            // the host executable. The two folders can differ.
            string proxyDll = System.IO.Path.Combine(subassemblyPath, "da79b1fe2c1f4c0f85496f783beeed9b_Proxy.dll");
            string executableDir = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string templateFile = System.IO.Path.Combine(executableDir, "ProxyDllTemplate.tpl");
            bool doCreateProxyDLL = false;
            // Three cases: no DLL means build it; DLL plus template means compare times; DLL
            // without template means load the DLL as it stands.
            if (!System.IO.File.Exists(proxyDll))
                doCreateProxyDLL = true;
            else if (System.IO.File.Exists(templateFile))
            {
                System.DateTime proxyDllLastModified = System.IO.File.GetLastWriteTime(proxyDll);
                System.DateTime templateFileLastModified = System.IO.File.GetLastWriteTime(templateFile);
                // A template edited after the DLL was last written forces a rebuild. Equal
                // timestamps keep the existing DLL.
                if (proxyDllLastModified < templateFileLastModified)
                    doCreateProxyDLL = true;
            }
            
            if (doCreateProxyDLL)
            {
                string proxyCodes = System.IO.File.ReadAllText(templateFile);
                // `Replace` substitutes every occurrence of each placeholder. A placeholder the
                // template lacks is simply left alone.
                proxyCodes = proxyCodes.Replace("%SubassemblyClassName_Proxy%", "BRPSH3018EPGLRight");
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", "da79b1fe2c1f4c0f85496f783beeed9b");
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");
                string[] assemblies = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
                // The stale file is removed so the compiler writes a new one at the same path.
                if (System.IO.File.Exists(proxyDll))
                    System.IO.File.Delete(proxyDll);
                CompileCodes(proxyCodes, assemblies, proxyDll);
            }
            
            // This runs in all three cases, so it loads whichever DLL is on disk after any
            // rebuild.
            InitializeMethods(proxyDll);
            //************************ CREATES PROXY DLL END ************************
        }
        
        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the DLL's path, so the type initializer
            // fails with its cause.
            try
            {
                System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw here instead of returning null, and the
                // catch below passes it on.
                System.Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRPSH3018EPGLRight", true);
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
                // The proxy type needs a public parameterless constructor for `CreateInstance` to
                // succeed.
                _subassemblyProxy = System.Activator.CreateInstance(type);
            }
            catch (System.Exception e)
            {
                throw new System.ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }
        
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler to include debug information. Setting
            // `GenerateExecutable` to false below makes the output a library.
            System.CodeDom.Compiler.CompilerParameters parameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                System.CodeDom.Compiler.CompilerResults results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    // Each compiler error is converted with `ToString` and placed on its own line
                    // after the message.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }
        
        /// <summary>
        /// Each forwarder passes no arguments and discards any return value. A method that was not
        /// found leaves its field null, so invoking it throws.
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
#pragma warning restore 1591 
