/*
 * Builds a proxy library on first use: it fills the placeholders of a template file kept beside
 * the host executable, compiles it with the CodeDom C# compiler, then loads it and forwards four
 * parameterless calls to one instance of the compiled type through reflection. The static
 * constructor compiles only when the library is missing or older than the template, and then
 * always loads it. The method handles and the proxy instance are static, so every instance of this
 * class shares them. They are set only during type initialization, so a failure there makes the
 * type unusable for the rest of the process.
 */
using System;

namespace Subassembly
{
    internal class ECBG3074ECFwDtTest
    {
        /// <summary>
        /// Single proxy instance created in InitializeMethods; every call on any wrapper instance
        /// goes to it.
        /// </summary>
        private static System.Object _subassemblyProxy = null;
        /// <summary>
        /// Each handle is found by name on the compiled type; GetMethod yields null when no public
        /// method has that name, and that shows up only when the matching wrapper is called.
        /// </summary>
        private static System.Reflection.MethodInfo _DrawMethod = null;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod = null;
        private static System.Reflection.MethodInfo _GetInputParametersMethod = null;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod = null;

        static ECBG3074ECFwDtTest()
        {
            //Compile the Subassembly Proxy dll on the fly when the class is initialized
            string currentDir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // The output library lives beside this assembly, so one compiled file is reused across
            // loads until the template changes.
            string dllFile = System.IO.Path.Combine(currentDir, "ba994423737b440091ee92818d2909e7_Proxy.dll");
            
            // The template comes from the host executable's folder, not from this assembly's
            // folder.
            string autoCADRootDir = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string templateFile = System.IO.Path.Combine(autoCADRootDir, "ProxyDllTemplate.tpl");
         
            //Only create the new dll if it's not up to date to reduce compiling time on each call
            bool needCreateDll = false;
            if (!System.IO.File.Exists(dllFile))
            {
                needCreateDll = true;
            }
            else
            {
                // When the library exists but the template does not, the existing library is kept
                // and loaded as is.
                if (System.IO.File.Exists(templateFile))
                {
                    DateTime dllLastWriteTime = System.IO.File.GetLastWriteTime(dllFile);
                    DateTime tplLastWriteTime = System.IO.File.GetLastWriteTime(templateFile);
                    // A template saved after the library was built makes the library stale and
                    // forces a rebuild.
                    if (dllLastWriteTime < tplLastWriteTime)
                    {
                        needCreateDll = true;
                    }
                }
                else
                {
                    //no template file, skip recompiling
                }
            }
            if (needCreateDll)
            {
                //Read the codes from template file, replace the placeholders
                string codes = System.IO.File.ReadAllText(templateFile);
                // Replace substitutes every occurrence of each placeholder with the fixed class
                // name, file name and version.
                codes = codes.Replace("%SubassemblyClassName_Proxy%", "ECBG3074ECFwDtTest");
                codes = codes.Replace("%XamlFileName_Proxy%", "ba994423737b440091ee92818d2909e7");
                codes = codes.Replace("%Version_Proxy%", "10.5.604.0");

                string winformDll = "System.Windows.Forms.dll";
                string microsoftCSharpDll = "Microsoft.CSharp.dll";
                string system = "System.dll";
                // References are given by file name only and are resolved by the compiler.
                string[] assembliesReferenced = { winformDll, microsoftCSharpDll, system };

                if (System.IO.File.Exists(dllFile))
                    System.IO.File.Delete(dllFile);

                // A compile failure throws here, so InitializeMethods is never reached.
                CompileCodes(codes, assembliesReferenced, dllFile);
            }

            //Initialize the method pointers
            InitializeMethods(dllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the library's path, so the type
            // initializer fails with its cause.
            try
            {
                System.Reflection.Assembly libAssembly = System.Reflection.Assembly.LoadFrom(dllFile);
                // The type is looked up by its full name with throwOnError true, so a template
                // with a different namespace or class name ends up in the exception path.
                System.Type helperType = libAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ECBG3074ECFwDtTest", true);
                _DrawMethod = helperType.GetMethod("Draw");
                _GetLogicalNamesMethod = helperType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = helperType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = helperType.GetMethod("GetOutputParameters");
                _subassemblyProxy = System.Activator.CreateInstance(helperType);
            }
            catch (System.Exception e)
            {
                throw new System.ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument requests debug information; GenerateExecutable false makes the
            // output a class library.
            System.CodeDom.Compiler.CompilerParameters lParams = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            lParams.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                System.CodeDom.Compiler.CompilerResults results = provider.CompileAssemblyFromSource(lParams, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    // All compiler errors are joined into the message, one per line.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }

        /// <summary>
        /// The invocation result is discarded, and an exception thrown by the proxy arrives wrapped
        /// in a TargetInvocationException.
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
