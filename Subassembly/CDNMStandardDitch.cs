/*
 * Builds, loads and wraps a subassembly class that lives in a proxy DLL generated at run time. The
 * static constructor decides whether the proxy must be compiled from a template file, compiles it
 * if so, and then loads it. It caches one shared proxy instance and four MethodInfo handles. Each
 * public method forwards by reflection to that shared instance with no arguments, so every
 * CDNMStandardDitch object drives the same proxy.
 */
using System;
using System.IO;
using Microsoft.CSharp;
using System.CodeDom.Compiler;
using System.Windows.Forms;
using System.Reflection;

namespace Subassembly
{
    class CDNMStandardDitch
    {
        /// <summary>
        /// Shared by all instances and set only once, by InitializeMethods.
        /// </summary>
        private static object _subassemblyProxy = null;
        private static MethodInfo _DrawMethod = null;
        private static MethodInfo _GetLogicalNamesMethod = null;
        private static MethodInfo _GetInputParametersMethod = null;
        private static MethodInfo _GetOutputParametersMethod = null;
        /// <summary>
        /// Runs once, before the class is first used; an exception thrown here surfaces as a
        /// TypeInitializationException on later access to the class.
        /// </summary>
        static CDNMStandardDitch()
        {
            string dllPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            // The proxy DLL is placed beside the executing assembly, while the template is looked
            // up beside the host executable, so the two files can sit in different folders.
            string proxyDllFile = Path.Combine(dllPath, "28a1af36bb664289b4b1644d108f9eda" + "_Proxy.dll");
            string proxyDllTplFile = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "ProxyDllTemplate.tpl");

            // Rebuild when the proxy DLL is missing or older than the template. If the DLL exists
            // but the template does not, the DLL is loaded as it stands.
            bool needBuildProxyDll = false;
            if( !File.Exists(proxyDllFile) )
                needBuildProxyDll = true;
            else if( File.Exists(proxyDllTplFile) )
            {
                DateTime proxyDllWriteTime = File.GetLastWriteTime(proxyDllFile);
                DateTime proxyDllTplWriteTime = File.GetLastWriteTime(proxyDllTplFile);
                if( proxyDllWriteTime < proxyDllTplWriteTime )
                    needBuildProxyDll = true;
            }
            if(needBuildProxyDll)
            {
                string proxyCodes = File.ReadAllText(proxyDllTplFile);
                // Fills the three placeholders in the template text with this subassembly's values
                // before compiling.
                proxyCodes = proxyCodes.Replace("%SubassemblyClassName_Proxy%", "CDNMStandardDitch");
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", "28a1af36bb664289b4b1644d108f9eda");
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                string system_Windows_Forms_assemblyPath = "System.Windows.Forms.dll";
                string microsoft_CSharp_assemblyPath = "Microsoft.CSharp.dll";
                string system_assemblyPath = "System.dll";

                string[] assemblies = new string[] 
                {
                    system_Windows_Forms_assemblyPath,
                    microsoft_CSharp_assemblyPath,
                    system_assemblyPath
                };

                //ReBuild Proxy Dll
                if(File.Exists(proxyDllFile))
                    File.Delete(proxyDllFile);
                // The old DLL is deleted before compiling, so a failed compile leaves no stale
                // file and the next start tries the build again.
                CompileCodes(proxyCodes, assemblies, proxyDllFile);
            }

            //Initialize _subassemblyProxy and the proxy methods
            InitializeMethods(proxyDllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw here; the catch below wraps that error
                // together with the DLL path.
                System.Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CDNMStandardDitch", true);

                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");

                // The instance is created only after all four method lookups, using the type's
                // public parameterless constructor.
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch( Exception e )
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument turns on debug information, and the output is written to
            // outputDLLPath.
            CompilerParameters cp = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            cp.GenerateExecutable = false;
            using( CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);

                if( cr.Errors.HasErrors )
                {
                    // Puts the text of each compiler error on its own line in the exception
                    // message.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }
        public void Draw()
        {
            // Passing null as the arguments suits only a parameterless Draw; any return value is
            // dropped, and exceptions thrown inside arrive wrapped in a TargetInvocationException.
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        public void GetLogicalNames()
        {
            // Same forwarding pattern as Draw; the proxy's result is discarded.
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
