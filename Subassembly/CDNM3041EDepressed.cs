using System;
using System.Linq;
using System.IO;
using System.Reflection;
using System.CodeDom.Compiler;
using Microsoft.CSharp;
using System.Windows.Forms;

namespace Subassembly
{
    /// <summary>
    /// Forwards each call to one shared helper instance created once per process by the static
    /// constructor.
    /// </summary>
    internal class CDNM3041EDepressed
    {
        static object _subassemblyProxy = null;
        static MethodInfo _DrawMethod = null;
        static MethodInfo _GetLogicalNamesMethod = null;
        static MethodInfo _GetInputParametersMethod = null;
        static MethodInfo _GetOutputParametersMethod = null;

        static CDNM3041EDepressed()
        {
            //buid proxy dll file path
            string dllDirPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            string proxyDllFile = Path.Combine(dllDirPath, "d96f680758f14aad867ffd3b990106b3" + "_Proxy.dll");

            //build one-line code template file path
            string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
            string templateFilePath = Path.Combine(executableDir, "ProxyDllTemplate.tpl");

            //to see if we need to re-compile the proxy file
            bool needCompile = false;
            if (!File.Exists(proxyDllFile))
            {
                needCompile = true;
            }
            else
            {
                if (File.Exists(templateFilePath))
                {
                    DateTime proxyWriteTime = File.GetLastWriteTime(proxyDllFile);
                    DateTime templateWriteTime = File.GetLastWriteTime(templateFilePath);
                    // Rebuild only when the template was written after the helper library; equal
                    // times count as current.
                    if (proxyWriteTime < templateWriteTime)
                        needCompile = true;
                }
                else
                {
                    // When the helper library exists but the template does not, the library is
                    // loaded as it stands.
                }
            }

            //re-compile proxy file based on the template
            if (needCompile)
            {
                string strCodeTemplate = File.ReadAllText(templateFilePath);

                //replace key words
                string strProxyCodes = strCodeTemplate.Replace("%SubassemblyClassName_Proxy%", "CDNM3041EDepressed");
                strProxyCodes = strProxyCodes.Replace("%XamlFileName_Proxy%", "d96f680758f14aad867ffd3b990106b3");
                strProxyCodes = strProxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                //add referenced assemblies
                string strWinFormDLL = "System.Windows.Forms.dll";
                string strCSharpDLL = "Microsoft.CSharp.dll";
                string strSystemDLL = "System.dll";

                string[] assemblies = { strWinFormDLL, strCSharpDLL, strSystemDLL };

                // Deleting first keeps an older library from surviving if compilation fails; a
                // compile error is thrown out of this static constructor, leaving the type
                // unusable.
                if (File.Exists(proxyDllFile))
                    File.Delete(proxyDllFile);

                CompileCodes(strProxyCodes, assemblies, proxyDllFile);
            }

            InitializeMethods(proxyDllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the library's path, so the type
            // initializer fails here with its cause.
            try
            {
                //get the public methods of the proxy class and create an instance of it
                Assembly assem = Assembly.LoadFrom(dllFile);
                // The type name must match the namespace and class produced by the template after
                // the placeholder replacements; a mismatch throws and is passed on below.
                Type t = assem.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CDNM3041EDepressed", true);
                // GetMethod returns null when no public method has this name, and throws when
                // several overloads share it.
                _DrawMethod = t.GetMethod("Draw");
                _GetLogicalNamesMethod = t.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = t.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = t.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(t);
            }
            catch (System.Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler to also write a debug information file next to
            // the library.
            CompilerParameters parms = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parms.GenerateExecutable = false;

            using (CSharpCodeProvider provider = new CSharpCodeProvider())
            {
                CompilerResults results = provider.CompileAssemblyFromSource(parms, sourceCodes);
                if (results.Errors.HasErrors)
                {
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }

        public void Draw()
        {
            // Null arguments match only a parameterless method on the helper; its return value is
            // discarded.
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
