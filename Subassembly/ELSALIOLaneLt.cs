using System;
using System.Reflection;
using System.IO;
using System.CodeDom.Compiler;
using Microsoft.CSharp;
using System.Windows.Forms;


namespace Subassembly
{
    /// <summary>
    ///Class Name : ELSALIOLaneLt
    ///XAML File Name : ad88b071a0db45f3baf96d0f7db93661
    ///Version : 10.5.604.0
    /// </summary>
    internal class ELSALIOLaneLt
    {
        /// <summary>
        ///The name of this file: ad88b071a0db45f3baf96d0f7db93661
        ///The name of the class: ELSALIOLaneLt
        ///</summary>
        /// <summary>
        ///It's a proxy object created at runtime in this form: (Autodesk.SubassemblyComposer.CivilRuntime.ELSALIOLaneLt)(System.Object).
        ///You need to invoke its functions with reflection.
        ///</summary>
        private static Object _subassemblyProxy = null;
        private static MethodInfo _DrawMethod = null;
        private static MethodInfo _GetLogicalNamesMethod = null;
        private static MethodInfo _GetInputParametersMethod = null;
        private static MethodInfo _GetOutputParametersMethod = null;

        /// <summary>
        /// The static constructor runs once per application domain, before the first member is
        /// used, so the proxy is built and loaded at most once and all instances share it.
        /// </summary>
        static ELSALIOLaneLt()
        {
            // The proxy DLL sits next to this assembly, while the template below is read from the
            // host executable's folder. The two can differ.
            string assemblyDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string theProxyDllFilePath = Path.Combine(assemblyDir, "ad88b071a0db45f3baf96d0f7db93661_Proxy.dll");
            string exeDir = Path.GetDirectoryName(Application.ExecutablePath);
            string templateFile = Path.Combine(exeDir, "ProxyDllTemplate.tpl");

            bool needCompile = false;

            // If neither the DLL nor the template exists, compilation is still requested, and
            // ReadAllText below throws FileNotFoundException.
            if (!File.Exists(theProxyDllFilePath))
            {
                needCompile = true;
            }
            else if (File.Exists(templateFile))
            {
                DateTime dtDLL = File.GetLastWriteTime(theProxyDllFilePath);
                DateTime dtTemplate = File.GetLastWriteTime(templateFile);
                // The proxy is rebuilt only when the template was modified after the DLL was last
                // written. Equal timestamps keep the existing DLL.
                if (dtDLL < dtTemplate)
                    needCompile = true;
            }
            else
            {
                //Template is deleted, use the already generated proxy DLL.
            }

            if (needCompile)
            {
                string proxyClassTemplate = File.ReadAllText(templateFile);

                // Replace substitutes every occurrence of each placeholder in the template.
                string subassemblyClassCode = proxyClassTemplate.Replace("%SubassemblyClassName_Proxy%", "ELSALIOLaneLt");
                subassemblyClassCode = subassemblyClassCode.Replace("%XamlFileName_Proxy%", "ad88b071a0db45f3baf96d0f7db93661");
                subassemblyClassCode = subassemblyClassCode.Replace("%Version_Proxy%", "10.5.604.0");

		    	//Below definitions are put here on purpose to make it easy to modify the assembly references and codes in different subassemblies independently.

                string assemblyReference_System_Windows_Forms = "System.Windows.Forms.dll";
                string assemblyReference_Microsoft_CSharp = "Microsoft.CSharp.dll";
                string assemblyReference_System = "System.dll";
                string[] assemblyReferences = new string[] { assemblyReference_System_Windows_Forms, assemblyReference_Microsoft_CSharp, assemblyReference_System };


                // Deleting first means a failed compile cannot leave an outdated proxy at this
                // path to be loaded.
                if (File.Exists(theProxyDllFilePath))
                    File.Delete(theProxyDllFilePath);

                CompileCodes(subassemblyClassCode, assemblyReferences, theProxyDllFilePath);

            }

            InitializeMethods(theProxyDllFilePath);
        }

        
        /// <summary>
        /// Initialize the methods.
        /// </summary>
        /// <param name="dllFile">The assembly file, which should be the proxy assembly dll.</param>
        private static void InitializeMethods(string dllFile)
        {
            try{
                // Any exception in this block is passed on with the DLL's path.
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw, so it goes to the catch below instead
                // of failing later on a null Type.
                Type proxyType = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ELSALIOLaneLt", true);
                // GetMethod returns null when no public method of that name exists. It throws
                // AmbiguousMatchException when the name is overloaded.
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch(Exception e){ throw new ApplicationException("Failed to load the proxy from " + dllFile, e); }
        }


        /// <summary>
        /// Compiles codes and generate the output DLL.
        /// </summary>
        /// <param name="sourceCodes">The source codes</param>
        /// <param name="assembliesReferenced">The assemblies referenced</param>
        /// <param name="outputDLLPath">The output DLL path.</param>
        /// <exception cref="System.Exception">Thrown when the source codes cannot be compiled.</exception>
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced,string outputDLLPath)
        {
            // The third argument turns on debug information. The output goes to outputDLLPath as a
            // file, not only to memory.
            CompilerParameters objCompilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            objCompilerParameters.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider objCSharpCodeProvider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                CompilerResults cr = objCSharpCodeProvider.CompileAssemblyFromSource(objCompilerParameters, sourceCodes);
                if (cr.Errors.HasErrors)
                {
                    // Thrown from the static constructor, this surfaces as a
                    // TypeInitializationException, and the type stays unusable for the rest of the
                    // process.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }

        /// <summary>
        ///Class Name : ELSALIOLaneLt
        ///XAML File Name : ad88b071a0db45f3baf96d0f7db93661
        ///Version : 10.5.604.0
        ///This function will call the method in the original subassembly.
        /// </summary>
		public void Draw()
		{
			// Passing null as the argument list requires the proxy method to take no parameters.
			// The call runs on the single shared proxy instance.
			_DrawMethod.Invoke(_subassemblyProxy, null);
		}

        /// <summary>
        ///Class Name : ELSALIOLaneLt
        ///XAML File Name : ad88b071a0db45f3baf96d0f7db93661
        ///Version : 10.5.604.0
        ///This function will call the method in the original subassembly.
        /// </summary>
		public void GetLogicalNames()
		{
			_GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
		}

        /// <summary>
        ///Class Name : ELSALIOLaneLt
        ///XAML File Name : ad88b071a0db45f3baf96d0f7db93661
        ///Version : 10.5.604.0
        ///This function will call the method in the original subassembly.
        /// </summary>
		public void GetOutputParameters()
		{
			_GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
		}

        /// <summary>
        ///Class Name : ELSALIOLaneLt
        ///XAML File Name : ad88b071a0db45f3baf96d0f7db93661
        ///Version : 10.5.604.0
        ///This function will call the method in the original subassembly.
        /// </summary>
		public void GetInputParameters()
		{
			_GetInputParametersMethod.Invoke(_subassemblyProxy, null);
		}
    }
}
