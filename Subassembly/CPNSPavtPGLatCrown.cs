/*
 * Builds, when needed, a proxy assembly from a template file and forwards calls to an instance of
 * a type inside it. The static constructor decides whether the proxy dll must be regenerated,
 * compiles it from the template if so, then loads it and caches one proxy instance and four
 * methods in static fields. The public instance methods call those cached methods by reflection,
 * so every instance shares the same proxy object.
 */
using System;
using System.Windows.Forms;
using System.IO;
using System.Reflection;
using System.CodeDom;
using System.CodeDom.Compiler;
using Microsoft.CSharp;
namespace Subassembly
{
    class CPNSPavtPGLatCrown
    {
        /// <summary>
        /// Set once by InitializeMethods and shared by all instances; the four public methods
        /// depend on it and on the cached MethodInfo fields below.
        /// </summary>
        static object _subassemblyProxy = null;
        static MethodInfo _DrawMethod = null;
        static MethodInfo _GetLogicalNamesMethod = null;
        static MethodInfo _GetInputParametersMethod = null;
        static MethodInfo _GetOutputParametersMethod = null;
        /// <summary>
        /// Runs once, before the first use of the class: regenerate the dll if needed, then load
        /// it.
        /// </summary>
        static CPNSPavtPGLatCrown()
        {
            // Compile proxy dll
            var executingPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            var proxyPath = Path.Combine(executingPath,"36ecc7d072d84020869b9e707d9d0d6d_Proxy.dll");
            
            var exePath = Path.GetDirectoryName(Application.ExecutablePath);
            var proxyDllTemplatePath = Path.Combine(exePath, "ProxyDllTemplate.tpl");
            bool needRegenerateProxyDll = false;
            // Regeneration happens when the dll is absent, or when the template exists and is
            // newer; with a dll but no template, the existing dll is kept.
            if (!File.Exists(proxyPath))
            {
                needRegenerateProxyDll = true;
            }
            else if(File.Exists(proxyDllTemplatePath))
            {
                var dllDateTime = File.GetLastWriteTime(proxyPath);
                var templateDateTime = File.GetLastWriteTime(proxyDllTemplatePath);
                // For example, a dll written before the template was last edited counts as stale
                // and is rebuilt.
                if (dllDateTime < templateDateTime)
                {
                    needRegenerateProxyDll = true;
                }     
            }
            else
            {
                // No proxy template file exists, directly use existing proxy dll.
            }

            if (needRegenerateProxyDll)
            {
                var template = File.ReadAllText(proxyDllTemplatePath);
                // Fills the template's placeholders with this class name, the file-name key and
                // the version string.
                var proxyCode = template.Replace("%SubassemblyClassName_Proxy%", "CPNSPavtPGLatCrown");
                proxyCode = proxyCode.Replace("%XamlFileName_Proxy%","36ecc7d072d84020869b9e707d9d0d6d");
                proxyCode = proxyCode.Replace("%Version_Proxy%", "10.5.604.0");
                //Compile
                string[] allRefAssemblies = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
                // Any old dll is removed so the compiler writes a fresh file at the same path.
                if (File.Exists(proxyPath)) File.Delete(proxyPath);
                CompileCodes(proxyCode, allRefAssemblies, proxyPath);
            }
                       
            // Load dll and cache needed methods
            InitializeMethods(proxyPath);            
        }
        static void InitializeMethods(string dllFile)
        {
            try
            {                
                var proxyDll = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw instead of returning null, so the catch
                // below passes it on.
                var proxyType = proxyDll.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSPavtPGLatCrown", true);
                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
                // The instance is created only after every method has been looked up.
                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch(Exception e)
            {
                // Any load, lookup or construction failure is rethrown with the dll path attached.
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }            
        }
        static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument turns on debug information; the dll is written to the given path.
            CompilerParameters param = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            param.GenerateExecutable = false;
            using (var provider = new CSharpCodeProvider())
            {
                
                var results = provider.CompileAssemblyFromSource(param, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    // All compiler errors are joined, one per line, into the exception message.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }

            }
        }
        /// <summary>
        /// Passes no arguments; any value the proxy method returns is discarded, as in the three
        /// methods below.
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
