/*
 * Keeps a generated proxy assembly up to date and forwards calls to it by reflection. The static
 * constructor rebuilds the proxy dll when it is missing or older than a text template, filling the
 * template's placeholders and compiling it with the C# code provider. It then loads the dll, looks
 * up four public methods by name and creates one proxy instance. All of this is held in static
 * fields, so every instance of the class shares one proxy, and the four instance methods simply
 * invoke the cached methods on it.
 */
using System;
using System.CodeDom.Compiler;
using System.Windows.Forms;

namespace Subassembly
{
    internal class ECBG3074E41CFwDtTest
    {
        /// <summary>
        /// The single proxy object on which every forwarded call is invoked; it is set once, at the
        /// end of InitializeMethods.
        /// </summary>
        private static object _subassemblyProxy = null;
        private static System.Reflection.MethodInfo _DrawMethod = null;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod = null;
        private static System.Reflection.MethodInfo _GetInputParametersMethod = null;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod = null;

        /// <summary>
        /// Runs once, before the class is first used, so the rebuild and load happen before any
        /// forwarded call can run.
        /// </summary>
        static ECBG3074E41CFwDtTest()
        {
            //Determine the proxy dll file name
            string executingAssemblyFolder = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // The dll is placed beside the executing assembly, while the template is read from the
            // application's executable folder, and the two folders can differ.
            string dllFile = System.IO.Path.Combine(executingAssemblyFolder, "d062898aef354eb7aab563a610af1ba7" + "_Proxy.dll");

            //Determine the proxy source template file
            string executableFolder = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string proxyTemplateFile = System.IO.Path.Combine(executableFolder, "ProxyDllTemplate.tpl");

            //Determine if the proxy dll file is outdated.
            bool bOutdated = false;
            if (!System.IO.File.Exists(dllFile))
            {
                bOutdated = true;
            }
            else
            {
                // If the dll exists but the template does not, the existing dll is loaded as it
                // stands.
                if (System.IO.File.Exists(proxyTemplateFile))
                {
                    DateTime dllWriteTime = System.IO.File.GetLastWriteTime(dllFile);
                    DateTime templateWriteTime = System.IO.File.GetLastWriteTime(proxyTemplateFile);
                    // For example, if the template was saved after the dll was last written, the
                    // dll counts as outdated and is rebuilt.
                    if (dllWriteTime < templateWriteTime)
                        bOutdated = true;
                }
                else
                {
                    //The proxy template is missing, do not need to recreate the dll file even though it's outdated.
                }
            }

            if (bOutdated)
            {
                //Create proxy source code string
                string sourceCodeString = System.IO.File.ReadAllText(proxyTemplateFile);
                // String.Replace substitutes every occurrence of each placeholder, not just the
                // first.
                string sourceCodeStringValue = sourceCodeString.Replace("%SubassemblyClassName_Proxy%", "ECBG3074E41CFwDtTest");
                sourceCodeStringValue = sourceCodeStringValue.Replace("%XamlFileName_Proxy%", "d062898aef354eb7aab563a610af1ba7");
                sourceCodeStringValue = sourceCodeStringValue.Replace("%Version_Proxy%", "10.5.604.0");

                //Compile assembly
                string[] assembliesReferenced = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };

                // Because the old dll is deleted first, a compile that throws leaves no dll, so
                // the next run finds it missing and tries to build it again.
                if (System.IO.File.Exists(dllFile))
                {
                    System.IO.File.Delete(dllFile);
                }

                CompileCodes(sourceCodeStringValue, assembliesReferenced, dllFile);
            }

            InitializeMethods(dllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is caught and passed on with the dll's path, so the type
            // initializer fails with its cause.
            try
            {
                //Load the dll 
                System.Reflection.Assembly proxyAssembly = System.Reflection.Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw instead of returning null, so the catch
                // below reports it.
                Type type = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ECBG3074E41CFwDtTest", true);
                // Each method is looked up by name only, so an overloaded name would make
                // GetMethod throw AmbiguousMatchException.
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
                //Create an instance of the subassembly Proxy class
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler to include debug information.
            CompilerParameters compilerParms = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            compilerParms.GenerateExecutable = false;

            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                CompilerResults compilerResults = provider.CompileAssemblyFromSource(compilerParms, sourceCodes);

                // Only errors stop the build; warnings alone let the dll stand. The thrown message
                // lists every compiler error, one per line.
                if (compilerResults.Errors.HasErrors)
                {
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compilerResults.Errors)));
                }
            }
        }

        /// <summary>
        /// Each wrapper passes no arguments and discards whatever the proxy method returns.
        /// </summary>
        public void Draw()
        {
            // Reflection wraps any exception raised inside the proxy method in a
            // TargetInvocationException.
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
