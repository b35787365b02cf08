using System;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace Subassembly
{
    class CCBG3074EFillDtTest
    {
        private static object _subassemblyProxy = null;
        private static MethodInfo _DrawMethod = null;
        private static MethodInfo _GetLogicalNamesMethod = null;
        private static MethodInfo _GetInputParametersMethod = null;
        private static MethodInfo _GetOutputParametersMethod = null;

        static CCBG3074EFillDtTest()
        {
            //Find current assembly directory
            String currentDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            //Auto-generated subassembly proxy class dll's filename.
            String dllPath = Path.Combine(currentDir, "2386598aad9e4b6795260a0dd789a183" + "_Proxy.dll");

            //Find the proxy class source code tempalte's directory 
            String appPath = Path.GetDirectoryName(Application.ExecutablePath);
            //The template file for auto-generated proxy class.
            String proxyTemplate = Path.Combine(appPath, "ProxyDllTemplate.tpl");

            //We need to compile an auto-generated proxy class dll if :
            //1. The dll was not compiled before; or 
            //2. The dll was compiled before but the template file has been updated after the dll was compiled.
            bool createProxy = false;
            if (!File.Exists(dllPath))
                createProxy = true;
            else if (File.Exists(proxyTemplate))
            {
                DateTime dllTime = File.GetLastWriteTime(dllPath);
                DateTime templateTime = File.GetLastWriteTime(proxyTemplate);
                // Strict comparison, so a template with the same timestamp as the DLL does not
                // trigger a rebuild.
                if (dllTime < templateTime) //this dll is out of date, re-compile it
                    createProxy = true;
            }
            else
            {
                //The template file is missing; load the existing dll as it stands.
            }

            if (createProxy)
            {
                //Fill in the subassembly proxy's class name, its DLL file name, GUID and version
                String contents = File.ReadAllText(proxyTemplate);
                // This class name must match the type name looked up after loading, or the lookup
                // fails and no methods get bound.
                string proxyCodes = contents.Replace("%SubassemblyClassName_Proxy%", "CCBG3074EFillDtTest");
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", "2386598aad9e4b6795260a0dd789a183");
                // The version is a fixed literal, so a template change alone, not a version
                // change, drives recompilation.
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                //The assemblies that are required to be referenced in the code
                String WindowsFormDLL = "System.Windows.Forms.dll";
                String MicrosoftCSharpDll = "Microsoft.CSharp.dll";
                String SystemDll = "System.dll";
                // Bare file names are resolved by the compiler from the framework directories.
                String[] assembliesReferenced = { WindowsFormDLL, MicrosoftCSharpDll, SystemDll };

                //Temporarily use proxy dll's file name. New file will replace old file.
                if (File.Exists(dllPath))
                    File.Delete(dllPath);

                //compiled the proxy codes. This will generate a new proxy class dll with the same file name proxy class
                //dll file name as before.
                CompileCodes(proxyCodes, assembliesReferenced, dllPath);
            }

            //initialize methods
            InitializeMethods(dllPath);
        }

        /// <summary>
        /// Any failure here is passed on with the dll's path.
        /// </summary>
        static void InitializeMethods(String dllFile)
        {
            try
            {
                // LoadFrom keeps the file loaded for the life of the AppDomain, so it cannot be
                // deleted or rebuilt until the process restarts.
                Assembly assem = Assembly.LoadFrom(dllFile);
                // With throwOnError set to true, a missing type throws and skips all the bindings
                // below.
                Type type = assem.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CCBG3074EFillDtTest", true);
                // GetMethod returns null rather than throwing when no public method has this name.
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");

                // The instance is created last, so it stays null if any earlier lookup throws.
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        static void CompileCodes(String sourceCodes, String[] assembliesReferenced, String outputDLLPath)
        {
            //Specify compiler's parameters. The parameter specifies the DLL file name of the compiled proxy class.
            CompilerParameters compilerParams = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            //It is a library dll without entry point, hense GenerateExecutable is set to be false.
            compilerParams.GenerateExecutable = false;

            Microsoft.CSharp.CSharpCodeProvider csharpProvider = null;
            try
            {
                csharpProvider = new Microsoft.CSharp.CSharpCodeProvider();
                CompilerResults results = csharpProvider.CompileAssemblyFromSource(compilerParams, sourceCodes);
                if (results.Errors.HasErrors == true)
                {
                    // Thrown during static construction, this surfaces as a
                    // TypeInitializationException, and the class stays unusable for the rest of
                    // the AppDomain.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
            finally
            {
                // The provider is disposed whether or not compilation succeeded.
                if (csharpProvider != null)
                    csharpProvider.Dispose();
            }
        }

        /// <summary>
        /// Every instance forwards to the one shared static proxy object.
        /// </summary>
        public void Draw()
        {
            // Null arguments mean the proxy's method must take no parameters, and its return value
            // is dropped.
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
