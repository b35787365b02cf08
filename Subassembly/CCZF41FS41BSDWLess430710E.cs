/*
 * Ensures that a compiled proxy library sits next to the running assembly, then calls into a class
 * in that library through reflection. The static constructor runs once per process. It regenerates
 * the library from a template in the host executable's folder when the library is missing or older
 * than the template. It then loads the library, caches four method handles and creates one proxy
 * instance. Every instance of this wrapper forwards its calls to that single shared proxy.
 */
namespace Subassembly
{
    using System;
    using System.IO;
    using System.Reflection;

    internal class CCZF41FS41BSDWLess430710E
    {
        /// <summary>
        /// Shared by all wrapper instances and set only by InitializeMethods, so calls made before
        /// the static constructor finishes cannot occur.
        /// </summary>
        private static System.Object _subassemblyProxy = null;
        private static System.Reflection.MethodInfo _DrawMethod = null;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod = null;
        private static System.Reflection.MethodInfo _GetInputParametersMethod = null;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod = null;

        static CCZF41FS41BSDWLess430710E()
        {
            // get code-generation execution path
            string executedPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // get xaml logic path
            string xamlLogicDllFile = System.IO.Path.Combine(executedPath, "da21c1020efc44cc94cd72fa1708b863_Proxy.dll");
            // get host application install path
            string exePath = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            // get tempalte path
            string templatePath = System.IO.Path.Combine(exePath, "ProxyDllTemplate.tpl");

            // determine whether to do code-generation or not
            bool doCodeGeneration = false;
            // If the library is missing, generation is forced even when no template exists;
            // ReadAllText then throws and the type initializer fails.
            if (!System.IO.File.Exists(xamlLogicDllFile)) doCodeGeneration = true;
            else
            {
                // Without a template an existing library is kept as is, since there is nothing
                // newer to regenerate from.
                if (System.IO.File.Exists(templatePath))
                {
                    System.DateTime xamlLogicFileDate = System.IO.File.GetLastWriteTime(xamlLogicDllFile);
                    System.DateTime templateFileDate = System.IO.File.GetLastWriteTime(templatePath);
                    // Only a template saved after the library triggers a rebuild; equal timestamps
                    // keep the current library.
                    if (xamlLogicFileDate < templateFileDate) doCodeGeneration = true;
                }
            }

            if (doCodeGeneration)
            {
                // read template file and replace its content
                string sourceCodes = System.IO.File.ReadAllText(templatePath);
                // Each placeholder is replaced everywhere it occurs in the template text.
                sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "CCZF41FS41BSDWLess430710E");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "da21c1020efc44cc94cd72fa1708b863");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
                
                // the referenced assemblies for compiling XAML logic
                string assemblyWinForm = "System.Windows.Forms.dll";
                string assemblyCSharpCompiler = "Microsoft.CSharp.dll";
                string assemblyCoreLibrary = "System.dll";

                string[] referenceAssemblies = new string[] { assemblyWinForm, assemblyCSharpCompiler, assemblyCoreLibrary };

                // compile generated source codes
                if (System.IO.File.Exists(xamlLogicDllFile)) System.IO.File.Delete(xamlLogicDllFile);
                // The old library is deleted first, so a failed compile leaves no library behind
                // and the next load tries generation again.
                CompileCodes(sourceCodes, referenceAssemblies, xamlLogicDllFile);               
            }
            
            // initialize the class members, also from a library that has no template
            InitializeMethods(xamlLogicDllFile);
        }

        /// <summary>
        /// GetType with true throws if the class is absent, and that error is wrapped below
        /// together with the library path.
        /// </summary>
        private static void InitializeMethods(string dllFile)
        {
            try
            {
                // load the compiled assembly
                System.Reflection.Assembly proxyAssembly = System.Reflection.Assembly.LoadFrom(dllFile);

                // get the runtime type for the subassembly class
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CCZF41FS41BSDWLess430710E", true);

                // get MethodInfo objects
                _DrawMethod = proxyType.GetMethod("Draw");
                // GetMethod returns null when a name is not found; the matching forwarding method
                // would then fail only when it is called.
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");

                // create instance
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch (System.Exception e)
            {
                throw new System.ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information; together with GenerateExecutable set
            // to false below, the output is a library written to outputDLLPath.
            System.CodeDom.Compiler.CompilerParameters parameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            Microsoft.CSharp.CSharpCodeProvider csharpCompiler = new Microsoft.CSharp.CSharpCodeProvider();
            try
            {
                System.CodeDom.Compiler.CompilerResults compileRes = csharpCompiler.CompileAssemblyFromSource(parameters, sourceCodes);
                if (compileRes.Errors.HasErrors)
                {
                    // Each compiler error is turned into its text form and placed on its own line
                    // after the message.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compileRes.Errors)));
                }
            }
            finally
            {
                // The provider is disposed whether compilation succeeded or threw.
                if (csharpCompiler != null) csharpCompiler.Dispose();
            }
        }

        /// <summary>
        /// Passes no arguments, so the target method must take none; any exception it throws
        /// arrives wrapped in a TargetInvocationException.
        /// </summary>
        public void Draw()
        {
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Any result returned by the proxy method is discarded, as in the other forwarding
        /// methods.
        /// </summary>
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
