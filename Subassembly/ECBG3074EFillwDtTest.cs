namespace Subassembly
{
    using System;
    using System.CodeDom.Compiler;
    using System.IO;
    using System.Reflection;
    using System.Windows.Forms;

    /// <summary>
    /// Proxy class to load the actual implementation from a DLL.
    /// </summary>
    internal class ECBG3074EFillwDtTest
    {
        /// <summary>
        /// Instance of the subassembly proxy.
        /// </summary>
        private static Object _subassemblyProxy;

        /// <summary>
        /// Cached instance of the Draw method.
        /// </summary>
        private static MethodInfo _DrawMethod;

        /// <summary>
        /// Cached instance of the GetLogicalNames method.
        /// </summary>
        private static MethodInfo _GetLogicalNamesMethod;

        /// <summary>
        /// Cached instance of the GetInputParameters method.
        /// </summary>
        private static MethodInfo _GetInputParametersMethod;

        /// <summary>
        /// Cached instance of the GetOutputParameters method.
        /// </summary>
        private static MethodInfo _GetOutputParametersMethod;

        /// <summary>
        /// Static constructor: Takes care of setting up the proxy assembly
        /// implementing all methods corresponding to sub-assembly
        /// behavior, when the add-in command is run and the dynamically
        /// generated dll is not found in the add-in sub-assemblies directory.
        /// </summary>
        static ECBG3074EFillwDtTest()
        {
            // All cached members start as null; a loading failure fails the type initializer.
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            // Construct the path to the actual dll.
            string assemblyLocation = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            // The proxy sits next to this assembly, while the template is looked up beside the
            // host executable, so the two may be in different directories.
            string subassemblyDLLFile = Path.Combine(assemblyLocation, 
                "1a280d0213734889ba062c0b33967302_Proxy.dll");

            // Construct the path to the dll template used in CE 
            // to create all proxy assemblies for subassembly execution.
            string exePath = Path.GetDirectoryName(Application.ExecutablePath);
            string templateDllFile = Path.Combine(exePath, "ProxyDllTemplate.tpl");

            // Check to see if the subassembly proxy dll needs to be updated - this 
            // can happen if for any reason currently we reference an out-of-date
            // proxy that was generated before the current source code or template 
            // changes. We will update the subassembly proxy dll indeed.
            bool updateSubassemblyDLL = false;

            if (!File.Exists(subassemblyDLLFile))
            {
                updateSubassemblyDLL = true;
            }
            else if (File.Exists(templateDllFile)) // if template doesn't exist, read existing proxy dll
            {
                DateTime templateDllModifiedTime = File.GetLastWriteTime(templateDllFile);
                DateTime subassemblyDLLModifiedTime = File.GetLastWriteTime(subassemblyDLLFile);

                // If currently our reference dll is out of date (comparing with the template dll)
                // we need to update. Otherwise, do a normal init to reference
                // the existing proxy dll.
                if (subassemblyDLLModifiedTime < templateDllModifiedTime)
                {
                    updateSubassemblyDLL = true;
                }
            }

            if (updateSubassemblyDLL)
            {
                // Construct the proxy codes from template.
                string proxyCodes = File.ReadAllText(templateDllFile);
                // All three placeholders must be replaced before compiling. Replace substitutes
                // every occurrence, and a placeholder left in the source would reach the compiler
                // as literal text.
                proxyCodes = proxyCodes.Replace("%SubassemblyClassName_Proxy%", 
                    "ECBG3074EFillwDtTest");
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", 
                    "1a280d0213734889ba062c0b33967302");
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                // Construct references for the proxy dll. Note that since our current
                // proxy code is purely calling the actual implementation via object
                // reflection and pure data conversion/passing, we don't need to
                // reference subassembly types (e.g. BaseSlopeComputing...etc.) in
                // here; also we are just referencing corresponding .Net Framework
                // assemblies like "mscorlib", "System.Windows", etc.
                string dllFileWindowsForms = "System.Windows.Forms.dll";
                string dllFileCSharp = "Microsoft.CSharp.dll";
                string dllFileSystem = "System.dll";
                string[] dllNeeded = new string[] {dllFileWindowsForms, dllFileCSharp, dllFileSystem};

                // If the proxy dll exists (it must be out-of-date), try to delete it.
                if (File.Exists(subassemblyDLLFile))
                    File.Delete(subassemblyDLLFile);

                // Self generate the proxy dll for subassembly execution.
                CompileCodes(proxyCodes, dllNeeded, subassemblyDLLFile);
            }

            InitializeMethods(subassemblyDLLFile);
        }

        /// <summary>
        /// Initialize the proxy assembly implementing all methods 
        /// corresponding to sub-assembly behavior.
        /// </summary>
        private static void InitializeMethods(string dllFile)
        {
            // Initialize all methods for the subassembly.
            try
            {
                // LoadFrom resolves the file by path. Within this static constructor it runs at
                // most once per application domain, so a proxy rebuilt later is not picked up
                // until the process restarts.
                Assembly subassemblyAssembly = Assembly.LoadFrom(dllFile);

                // Passing true makes GetType throw when the name is not found, rather than return
                // null. The namespace and class name must match what the template produces after
                // the placeholder has been replaced.
                Type subassemblyType = subassemblyAssembly.GetType(
                    "Autodesk.SubassemblyComposer.CivilRuntime.ECBG3074EFillwDtTest", true);

                // Each GetMethod lookup is by name only. It returns null if the method is missing,
                // and throws if the name is overloaded in the generated type.
                _DrawMethod = subassemblyType.GetMethod("Draw");
                _GetLogicalNamesMethod = subassemblyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = subassemblyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = subassemblyType.GetMethod("GetOutputParameters");

                // The instance is created last, so it exists only if every earlier step in the try
                // block succeeded.
                _subassemblyProxy = Activator.CreateInstance(subassemblyType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        /// <summary>
        /// Compile assembly from source - no preprocessor directives are applicable.
        /// </summary>
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The boolean argument requests debug information. The output is written to
            // outputDLLPath, and GenerateExecutable false makes it a library rather than an
            // executable.
            CompilerParameters cp = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            cp.GenerateExecutable = false;

            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {   
                CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);
                // Only errors stop the build. Warnings alone still leave a usable assembly on
                // disk.
                if (cr.Errors.HasErrors)
                {
                    throw new ApplicationException(
                        "Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }

        /// <summary>
        /// Method to execute the appropriate Draw() in the sub-assembly.
        /// </summary>
        public void Draw()
        {
            // The method is invoked with no arguments, so the generated Draw must take no
            // parameters. The same holds for the other three forwarding methods.
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Method to execute the appropriate GetLogicalNames() in the sub-assembly.
        /// </summary>
        public void GetLogicalNames()
        {
            _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Method to execute the appropriate GetOutputParameters() in the sub-assembly.
        /// </summary>
        public void GetOutputParameters()
        {
            _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Method to execute the appropriate GetInputParameters() in the sub-assembly.
        /// </summary>
        public void GetInputParameters()
        {
            _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
        }
    }
}
