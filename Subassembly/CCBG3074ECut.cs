/*
 * Keeps a helper library beside this assembly and forwards calls to it through reflection. The
 * static constructor runs once per process: it rebuilds the helper from a text template when the
 * library is missing or older than the template, then loads it. Loading creates one shared proxy
 * object and caches four method handles in static fields. The public instance methods only invoke
 * those cached handles, so every instance of this class drives the same proxy.
 */
using System;
using Microsoft.CSharp;
using System.CodeDom.Compiler;
using System.Reflection;
using System.IO;
using System.Windows.Forms;

namespace Subassembly
{
    internal class CCBG3074ECut
    {
        /// <summary>
        /// Shared by all instances; set only by InitializeMethods, which also fills the method
        /// handles below.
        /// </summary>
        private static object _subassemblyProxy = null;
        private static MethodInfo _DrawMethod = null;
        private static MethodInfo _GetLogicalNamesMethod = null;
        private static MethodInfo _GetInputParametersMethod = null;
        private static MethodInfo _GetOutputParametersMethod = null;

        static CCBG3074ECut()
        {
            string subassemblyFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string dllFile = Path.Combine(subassemblyFolder, @"7e2370bfa2b040bba653204a658bc8a7_Proxy.dll");

            string csharpTemplateFilePath = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), @"ProxyDllTemplate.tpl");

            // Rebuild when the library is missing, or when both files exist and the library was
            // written before the template (library written at 09:00, template edited at 10:00, so
            // rebuild). With a library present and no template, the existing library is used as it
            // is.
            bool needCompile = false;
            if (!File.Exists(dllFile))
            {
                needCompile = true;
            }
            else if (File.Exists(csharpTemplateFilePath))
            {
                DateTime dtDllWrite = File.GetLastWriteTime(dllFile);
                DateTime dtTemplateWrite = File.GetLastWriteTime(csharpTemplateFilePath);
                if (dtDllWrite < dtTemplateWrite)
                {
                    needCompile = true;
                }
            }
            else
            {
                // template not existing, intentionally load .dll directly 
            }

            if (needCompile)
            {
                string csharpSource = File.ReadAllText(csharpTemplateFilePath);
                // Each placeholder in the template is filled by plain text replacement before
                // compiling.
                csharpSource = csharpSource.Replace(@"%SubassemblyClassName_Proxy%", @"CCBG3074ECut");
                csharpSource = csharpSource.Replace(@"%XamlFileName_Proxy%", @"7e2370bfa2b040bba653204a658bc8a7");
                csharpSource = csharpSource.Replace(@"%Version_Proxy%", @"10.5.604.0");

                // referenced assemblies
                string assemblyWinForms = @"System.Windows.Forms.dll";
                string assemblyCSharp = @"Microsoft.CSharp.dll";
                string assemblySystem = @"System.dll";
                string[] referencedAssemblies = new string[] { assemblyWinForms, assemblyCSharp, assemblySystem };

                // The stale library is removed first so the compiler writes a fresh file to the
                // same path.
                if (File.Exists(dllFile)) File.Delete(dllFile);
                CompileCodes(csharpSource, referencedAssemblies, dllFile);
            }

            // Runs whether or not a rebuild happened, so the static handles are set on both paths.
            InitializeMethods(dllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the helper's path.
            try
            {
                // reflection for dll
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw, and the catch below wraps that error.
                Type proxyType = assembly.GetType(@"Autodesk.SubassemblyComposer.CivilRuntime.CCBG3074ECut", true);
                _DrawMethod = proxyType.GetMethod(@"Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod(@"GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod(@"GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod(@"GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch (Exception e)
            {
                throw new ApplicationException(@"Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler for debug information; the output goes straight
            // to the library path.
            CompilerParameters compilerParams = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            compilerParams.GenerateExecutable = false;

            using (Microsoft.CSharp.CSharpCodeProvider csharpCompiler = new Microsoft.CSharp.CSharpCodeProvider())
            {
                CompilerResults result = csharpCompiler.CompileAssemblyFromSource(compilerParams, sourceCodes);
                if (result.Errors.HasErrors)
                {
                    // All compiler errors are joined with newlines and added to the message.
                    throw new ApplicationException(@"Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(result.Errors)));
                }
            }
        }

        /// <summary>
        /// Forwards with no arguments and discards any return value; exceptions raised inside the
        /// proxy method come back wrapped in TargetInvocationException.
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
