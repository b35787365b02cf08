namespace Subassembly {
    using System;


    /// <summary>
    /// Forwards Draw, GetLogicalNames, GetInputParameters and GetOutputParameters to one shared
    /// proxy instance, which the static constructor builds or loads once per AppDomain.
    /// </summary>
    internal class CCBG3074EFill {
        
        private static object _subassemblyProxy;
        private static System.Reflection.MethodInfo _DrawMethod;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod;
        private static System.Reflection.MethodInfo _GetInputParametersMethod;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod;
        
        static CCBG3074EFill() {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;
            string executingDirectory = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // Looking for the generated proxy DLL in the sub-assembly Cache folder
            // The dll name is the same as the XAML file name. Please don't change it.
            string dllFullName = System.IO.Path.Combine(executingDirectory, "4ec9cbb57c2941868bdbf2fdd26d872a_Proxy.dll");
            string AppPath = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string ProxyCodesFileName = System.IO.Path.Combine(AppPath, "ProxyDllTemplate.tpl");
            bool isNeedGenerateDLL = false;
            // Current implementation is if the proxy dll doesn't exist, generate it.
            // Or if the proxy dll exists, but the generated time is older than the ProxyDllTemplate.tpl time,
            // Then the dll will be regenerated.			
            if (!System.IO.File.Exists(dllFullName)) {
                isNeedGenerateDLL = true;
            } else if (System.IO.File.Exists(ProxyCodesFileName)) {
                    // Get the last write time of cached proxy dll file
                    DateTime proxyDLLFileWriteTime = System.IO.File.GetLastWriteTime(dllFullName);
                    // Get the last write time of ProxyDllTemplate.tpl
                    DateTime proxyCodesFileWriteTime = System.IO.File.GetLastWriteTime(ProxyCodesFileName);
                    // A dll written before the template's last edit is stale and gets rebuilt, so
                    // editing the template forces a rebuild on the next load.
                    if(proxyDLLFileWriteTime < proxyCodesFileWriteTime) {
                        isNeedGenerateDLL = true;
                    }
            } else {
                // The dll exists but the template is missing, so the dll is loaded as it stands.
            }
			
            if(isNeedGenerateDLL) {
                // Read proxy codes
                string proxyCodes = System.IO.File.ReadAllText(ProxyCodesFileName);
                // Replace the class name with real one
                proxyCodes = proxyCodes.Replace("%SubassemblyClassName_Proxy%", "CCBG3074EFill");
                // Replace the XAML file name with real one. The xaml file name can't contain any special symbols
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", "4ec9cbb57c2941868bdbf2fdd26d872a");
                // Replace the desired version of SDK with real one
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");
                // Add assemblies that are referenced
                string[] assembliesReferenced = new string[]{
                                                    "System.Windows.Forms.dll",
                                                    "Microsoft.CSharp.dll",
                                                    "System.dll"};
                // The old dll is removed before compiling so a failed build cannot leave the stale
                // dll in place.
                if(System.IO.File.Exists(dllFullName)) {
                    System.IO.File.Delete(dllFullName);
                }
                // Generate the proxy DLL, will raise exception if anything wrong happens
                CompileCodes(proxyCodes, assembliesReferenced, dllFullName);
            }
            // Reflection to create the instance of the proxy, and to locate the proxy's methods
            InitializeMethods(dllFullName);
        }
		
        // Use reflection to locate the proxy's methods
        private static void InitializeMethods(string dllFile) {
            // Any load, lookup or construction failure is passed on with the dll's path, so the
            // type initializer fails here with its cause.
            try {
                System.Reflection.Assembly proxyAssembly = System.Reflection.Assembly.LoadFrom(dllFile);
                // This type name must match the namespace and class that the template produces
                // after its placeholders are replaced; passing true makes a mismatch throw instead
                // of returning null.
                System.Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CCBG3074EFill", true);
                // GetMethod returns null when the name is absent, in which case calling that
                // forwarder fails.
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }catch(Exception e) {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }
		
        // Use CompilerParameters and CodeDomProvider to generate the DLL from source codes
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath) {
            // The third argument asks for debug information; the output goes straight to
            // outputDLLPath, not to memory.
            System.CodeDom.Compiler.CompilerParameters compilerargs = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            compilerargs.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider()) {
                System.CodeDom.Compiler.CompilerResults result = provider.CompileAssemblyFromSource(compilerargs, sourceCodes);
                // Only errors stop the build; warnings are ignored.
                if(result.Errors.HasErrors) {
                    // A failure here escapes the static constructor, so the class fails with
                    // TypeInitializationException for the rest of the AppDomain.
                    throw new System.ApplicationException("Failed to compile assembly from source!"+string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(result.Errors)));
                }
            }
        }
		
        /// <summary>
        /// The proxy's return value is dropped; the proxied method is called with no arguments.
        /// </summary>
        public void Draw() {
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }
		
        public void GetLogicalNames() {
            _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
        }
		
        public void GetOutputParameters() {
            _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
        }
		
        public void GetInputParameters() {
            _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
        }
    }
}
